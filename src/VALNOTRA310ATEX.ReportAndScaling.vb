' Writes the connected transducer's settings to a semicolon-separated text report, keeps the
' calibration text fields in step with their shared fields, and switches the process mode between
' off, linear scaling and segmented profile. The three mode handlers each set process_mode and
' HART_PROFILE_CONFIG.config_input_byte(1) to 0, 1 or 2, show the matching panels, then call
' update_device, which copies the editor into the configuration and sends it to the device. A
' shared loading flag stops these handlers from reacting while a radio button is being reset in
' code. The report reads shared fields and arrays, after ToolStripButtonRead_Click has been
' invoked.
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

#Region "  COMMON INTERFACE SUBROUTINES FOR GUI / COMMS "


    ''' <summary>
    ''' Asks for confirmation, invokes the read handler, proposes a file in a desktop folder, then
    ''' writes the report section by section; a No answer or a cancelled dialog restores the default
    ''' cursor and exits before any file is opened.
    ''' </summary>
    Private Sub SaveAllDataToPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAllDataToPC.Click
        Dim s As String = "Save Transducer Data to file?", mydoc As String
        Dim desktop As New specialfolder

        ' Runs before the question, so the editor values reach the configuration even when the
        ' user answers No.
        editor_to_config()
        If MsgBox(s, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            ' Invokes the read handler directly with 1 as sender and no event args; the wait
            ' cursor is reapplied after it returns.
            ToolStripButtonRead_Click(1, Nothing)
            Me.Cursor = Cursors.WaitCursor
            Dim strExportPath As String = desktop.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)

            ' The folder is the desktop, then "<model> <supplier>", then "Transducer Data (.txt
            ' format)"; CreateDirectory below also creates any missing parent folder.
            mydoc = Path.Combine(strExportPath, Customise.VALNOTRA310X_MODEL + " " + Customise.Supplier_Name + "\Transducer Data (.txt format)")

            If Not (Directory.Exists(mydoc)) Then
                Directory.CreateDirectory(mydoc)
            Else

            End If
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"
            ' The default name is the hex ExpandedDeviceType followed by the three DeviceId bytes
            ' in unpadded hex, so type &HE1A2 with ids 5, &H1F, &HA0 gives "E1A251FA0.txt", while
            ' the padded Unique ID line in the report gives "E1A2051FA0".
            Welcome.SaveFileDialog.FileName = Path.Combine(mydoc, (Hex(SysaRex.hart_device_block_comms.currentLongAddress.ExpandedDeviceType) & Hex(SysaRex.hart_device_block_comms.currentLongAddress.DeviceId(0)) & Hex(SysaRex.hart_device_block_comms.currentLongAddress.DeviceId(1)) & Hex(SysaRex.hart_device_block_comms.currentLongAddress.DeviceId(2)) + ".txt"))
            ' FilterIndex is 1-based, so 2 selects the second filter entry.
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = mydoc

            If Welcome.SaveFileDialog.ShowDialog() = DialogResult.OK Then
                ' Both fields take the chosen path; my_filename is what the writer below opens.
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        Else
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Append is False, so an existing file at that path is replaced rather than added to.
        Using writer As StreamWriter = New StreamWriter(my_filename, False)
            writer.WriteLine(Customise.VALNOTRA310X_MODEL + "  Data;")
            writer.WriteLine("Date ;" & Date.Now.ToString("ddd d MMM  yyyy HH:mm ") + ";")
            ' The format pads the serial number to at least nine digits, so 1234 is written as
            ' "000001234".
            writer.WriteLine("S/No ;" & Format(Serial_Number, "00000000#") + ";")
            writer.WriteLine(";;")
            writer.WriteLine("HART INFORMATION;;")
            writer.WriteLine(";;")
            writer.WriteLine(";Description ;" & message_data.description)
            writer.WriteLine(";Tag No ;" & message_data.tag)
            writer.WriteLine(";Long Tag No ;" & message_data.long_tag)
            writer.WriteLine(";Message ;" & message_data.message)
            ' + binds tighter than &, so the stored year has 1900 added numerically before it is
            ' joined to the text.
            writer.WriteLine(";Tag Date ;" & message_data.tag_date.day & "/" & message_data.tag_date.month & "/" & message_data.tag_date.year + 1900)
            writer.WriteLine(";Final Assy No ;" & hpsSlaveInfo.AssemblyNumber)
            writer.WriteLine(";Config Changes ;" & configurationChangedCounter)
            writer.WriteLine(";Poll Address ;" & poll_address)
            ' Keeps the high byte of ExpandedDeviceType: &HE1A2 And &HFF00 is &HE100, divided by
            ' 256 gives 225, written as "E1".
            writer.WriteLine(";Manufacturers ID ;" & Hex((SysaRex.hart_device_block_comms.currentLongAddress.ExpandedDeviceType And 65280) / 256))
            writer.WriteLine(";Extd Manufacturers ID ;" & Hex(hpsSlaveInfo.ManufacturerId And 255))
            ' Keeps the low byte, so &HE1A2 is written as "A2".
            writer.WriteLine(";Short ID ;" & Hex(SysaRex.hart_device_block_comms.currentLongAddress.ExpandedDeviceType And 255))
            writer.WriteLine(";Distribruters ID ;" & Hex(hpsSlaveInfo.DistributerId))
            ' Multiplication binds tighter than And, so the id is shifted up one byte and masked
            ' to bits 8 to 15: &H12 becomes &H1200, written as "1200".
            writer.WriteLine(";Extd Distribruters ID ;" & Hex(hpsSlaveInfo.DistributerId * 256 And 65280))
            writer.WriteLine(";Hart Revision ;" & hpsSlaveInfo.RevisionInfo.UniversalCommandDocument.ToString)
            writer.WriteLine(";Device Revision ;" & hpsSlaveInfo.RevisionInfo.TransmitterSpecificDocument.ToString)
            writer.WriteLine(";Software  Revision ;" & hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel.ToString + ";;;")
            ' Each DeviceId byte is padded to two hex digits here, unlike the default file name
            ' and the separate Device ID lines below.
            writer.WriteLine(";Unique ID ;" & Hex(SysaRex.hart_device_block_comms.currentLongAddress.ExpandedDeviceType) + Hex(SysaRex.hart_device_block_comms.currentLongAddress.DeviceId(0)).PadLeft(2, "0"c) + Hex(SysaRex.hart_device_block_comms.currentLongAddress.DeviceId(1)).PadLeft(2, "0"c) + Hex(SysaRex.hart_device_block_comms.currentLongAddress.DeviceId(2)).PadLeft(2, "0"c))
            writer.WriteLine(";No Pre Ambles ;" & hpsSlaveInfo.NumOfRequestPreambles)
            writer.WriteLine(";Device ID0 ;" & Hex(SysaRex.hart_device_block_comms.currentLongAddress.DeviceId(0)))
            writer.WriteLine(";Device ID1 ;" & Hex(SysaRex.hart_device_block_comms.currentLongAddress.DeviceId(1)))
            writer.WriteLine(";Device ID2 ;" & Hex(SysaRex.hart_device_block_comms.currentLongAddress.DeviceId(2)))
            writer.WriteLine(";No Dev Variables ;" & Number_of_device_variables)
            writer.WriteLine(";Device Profile ;" & hpsSlaveInfo.DeviceProfile)
            writer.WriteLine(";Extended Device Status ;" & extended_device_status)
            writer.WriteLine(";;")
            writer.WriteLine("SENSOR;;")
            writer.WriteLine(";;")
            writer.WriteLine(";Sensor Type ;  " & title & " Range (" & Format(profile_in_min, "###0.0") + " to " + Format(profile_in_max, "###0.0") + ")")
            ' The cold junction line appears only when hart_int(5) is 3 or from 10 to 15;
            ' hart_int(4) of 0 writes Auto, any other value writes the fixed value from
            ' hart_float(5).
            If hart_int(5) = 3 Or ((hart_int(5) > 9) And (hart_int(5) < 16)) Then
                If hart_int(4) = 0 Then
                    writer.WriteLine(";Cold Junction;Auto")
                Else
                    writer.WriteLine(";Cold Junction;Fixed " & Format(hart_float(5), "#0.0"))
                End If
            End If
            ' The wire count appears only when hart_int(5) is 0 or 4; hart_int(1) maps 0 to 3
            ' wires, 1 to 4 wires and anything else to 2 wires.
            If hart_int(5) = 0 Or hart_int(5) = 4 Then
                If hart_int(1) = 0 Then
                    writer.WriteLine(";No Wires;3")
                ElseIf hart_int(1) = 1 Then
                    writer.WriteLine(";No Wires;4")
                Else
                    writer.WriteLine(";No Wires;2")
                End If

            End If
            writer.WriteLine(";Sensor A Offset ;" & Format(hart_float(2), "#0.0"))
            writer.WriteLine(";Sensor A Fail ;" & Format(hart_float(3), "#0.0"))
            ' The sensor B lines appear only when hart_int(5) is above 4.
            If hart_int(5) > 4 Then
                writer.WriteLine(";Sensor B Offset ;" & Format(hart_float(12), "#0.0"))
                writer.WriteLine(";Sensor B Fail ;" & Format(hart_float(4), "#0.0"))
            End If
            If hart_int(2) > 0 Then
                writer.WriteLine(";Sensor Preset On;" & Format(hart_float(1), "#0.0"))
            End If
            writer.WriteLine(";;")
            writer.WriteLine("PROCESS;;")
            writer.WriteLine(";;")
            ' config_input_float(0) and (1) hold the input range, (2) and (3) the output range.
            writer.WriteLine(";Profiler Input Range;(" & Format(HART_PROFILE_CONFIG.config_input_float(0), "#0.0") + " To " + Format(HART_PROFILE_CONFIG.config_input_float(1), "#0.0") + ")")
            writer.WriteLine(";Profiler Output Range;(" & Format(HART_PROFILE_CONFIG.config_input_float(2), "#0.0") + " To " + Format(HART_PROFILE_CONFIG.config_input_float(3), "#0.0") + ")")
            writer.WriteLine(";Profiler Output Units;" & Convert_to_PV_units(logged_PV_units))
            writer.WriteLine(";Profiler No Segments;" & HART_PROFILE_CONFIG.config_input_byte(2))
            writer.WriteLine("Profiler;;")
            writer.WriteLine("Point ;X " & profile_input_Units & " ;Y " & Convert_to_PV_units(logged_PV_units))
            Dim x As Integer = 0
            Dim y As Integer = 0
            ' fp holds the points as interleaved X,Y pairs, so point n reads fp(2n-2) and
            ' fp(2n-1); 3 segments write points 1 to 3 from fp(0) to fp(5), and a count of 0
            ' writes no point rows.
            For y = 0 To HART_PROFILE_CONFIG.config_input_byte(2) - 1
                writer.WriteLine(y + 1 & ";" & Format(HART_PROFILE_CONFIG.fp(x), "#0.000") & ";" & Format(HART_PROFILE_CONFIG.fp(x + 1), "#0.000"))
                x += 2
            Next
            writer.WriteLine(";;")
            writer.WriteLine("OUTPUT;;")
            writer.WriteLine(";;")
            writer.WriteLine(";Damping " & Format(hart_float(0), "#0"))
            writer.WriteLine(";PV Out Range ;(" & Format(hart_float(10), "#0.000") & " To " & Format(hart_float(11), "#0.000") & ") " & Convert_to_PV_units(logged_PV_units))
            writer.WriteLine(";mA Out Range Limits ;(" & Format(hart_float(6), "#0.000") + " To " + Format(hart_float(7), "#0.000") + ") mA")
            writer.WriteLine(";mA Out Fail Current ;" & Format(hart_float(9), "#0.000") & " mA")
            ' The fixed current line appears only when hart_int(0) is positive.
            If hart_int(0) > 0 Then
                writer.WriteLine(";mA Out Fixed @ ;" & Format(hart_float(14), "#0.000") & " mA")
            End If
            writer.WriteLine(";mA Trim @ 4mA ;" & Format(loopCurrentTrimPoint.lowerActual, "#0.000") & " mA")
            writer.WriteLine(";mA Trim @ 20mA ;" & Format(loopCurrentTrimPoint.upperActual, "#0.000") & " mA")
            writer.WriteLine(";;")
            writer.WriteLine("DIAGNOSTICS;;")
            writer.WriteLine(";;")
            writer.WriteLine(";Min Pv ;" & Format(Min_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units))
            writer.WriteLine(";Max Pv ;" & Format(Max_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units))
            writer.WriteLine(";Operation Time from Manufacture;" & Operating_time_from_manufacture)
            writer.WriteLine(";Operation Time;" & Operating_time)
            writer.WriteLine(";;")
            writer.WriteLine("CALIBRATION;;")
            writer.WriteLine(";;")
            ' These three strings come from the calibration text box handlers below.
            writer.WriteLine(";Calibration Date;" + calibration_date)
            writer.WriteLine(";Calibration Cert No;" + calibration_cert)
            writer.WriteLine(";Calibration By;" + cal_by)
            writer.Close()
        End Using
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub LblCalDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCalDate.TextChanged
    End Sub
    ''' <summary>
    ''' cal_by is refreshed on both TextChanged and LostFocus, so the report always gets the box's
    ''' current text.
    ''' </summary>
    Private Sub txtCalBy_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalBy.LostFocus
        cal_by = txtCalBy.Text
    End Sub
    Private Sub txtCalBy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalBy.TextChanged
        cal_by = txtCalBy.Text
    End Sub
    ''' <summary>
    ''' Same pattern for the certificate number held in calibration_cert.
    ''' </summary>
    Private Sub txtCalCertNumber_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.LostFocus
        calibration_cert = txtCalCertNumber.Text
    End Sub
    Private Sub txtCalCertNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.TextChanged
        calibration_cert = txtCalCertNumber.Text
    End Sub
    ''' <summary>
    ''' Leaving profile mode asks first; MsgBox returns 7 for No, and the answer is converted
    ''' through a String before the comparison. On No the profile button is rechecked with loading
    ''' set, so its handler does not rerun.
    ''' </summary>
    Private Sub ScaleOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaleOff.CheckedChanged

        If Not loading Then
            Dim x As String
            If process_mode = 2 Then
                x = MsgBox("Profile setup will be lost if you continue, Continue ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
                If x = 7 Then
                    loading = True
                    ScalieProfileOn.Checked = True
                    loading = False
                    Exit Sub
                End If
            End If
            If ScaleOff.Checked Then

                process_mode = 0

                ' Minimum is set before Maximum, then each value is clamped into the new range:
                ' with an input range of 20 to 300 the low value becomes 20 and the high 100; with
                ' -50 to 50 they become 0 and 50.
                PVLow.Minimum = profile_in_min
                PVLow.Maximum = profile_in_max
                PVLow.Value = Math.Min(Math.Max(0D, PVLow.Minimum), PVLow.Maximum)
                PVHigh.Minimum = profile_in_min
                PVHigh.Maximum = profile_in_max
                PVHigh.Value = Math.Min(Math.Max(100D, PVHigh.Minimum), PVHigh.Maximum)
                ' Mode 0 is stored in the profile configuration that update_device sends to the
                ' device.
                HART_PROFILE_CONFIG.config_input_byte(1) = 0
                update_for_PV_signal_change()
                PanelScaling.Visible = False
                PanelSegments.Visible = False
                DataGridChannel.Visible = False
                LblInfoProcessRange.Visible = True
                Lbl_Profile_out_Range.Visible = True
                CboPVUnits.Visible = False
                lblInfoProcessUnits.Visible = False
                Warning.Visible = True
                update_device()

            End If
        End If

    End Sub
    ''' <summary>
    ''' Same confirmation and rollback as ScaleOff before switching to linear scaling, mode 1.
    ''' </summary>
    Private Sub ScaleOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaleOn.CheckedChanged

        If Not loading Then
            Dim x As String
            If process_mode = 2 Then
                x = MsgBox("Profile setup will be lost if you continue, Continue ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
                If x = 7 Then
                    loading = True
                    ScalieProfileOn.Checked = True
                    loading = False
                    Exit Sub
                End If
            End If
            If ScaleOn.Checked Then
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
                ' The PV bounds span the profile output values whichever way round they are, so Lo
                ' 100 and Hi 0 give bounds 0 to 100; equal values take the second branch and give
                ' a single-value range.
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
                update_device()


            End If
        End If

    End Sub
    ''' <summary>
    ''' Switching into profile mode, mode 2, asks nothing, since only leaving it discards segment
    ''' setup.
    ''' </summary>
    Private Sub ScalieProfileOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScalieProfileOn.CheckedChanged
        If Not loading Then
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
    ''' Stops Timer1 while writing, then clears process data, copies the editor into the
    ''' configuration and, unless no device is set, sends the device block and then the sensor data.
    ''' Both the success and error paths turn Timer1 back on; only success hides Warning.
    ''' </summary>
    Private Sub update_device()
        Timer1.Enabled = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' Moving focus raises LostFocus on the control being left, such as the calibration text
        ' boxes, before the configuration is copied.
        TextboxTag.Focus()
        ' On Error GoTo L1
        clear_process_data()
        editor_to_config()
        ' With "NO_DEVICE" nothing is sent, yet the success path still runs and Warning is hidden.
        If SysaRex.dserial = "NO_DEVICE" Then
        Else
            Dim result As FT_ERRORS
            result = Command_SET_HART_DEVICE(SysaRex.dserial, SysaRex.message_data, 1)
            If result = FT_ERRORS.FT_OK Then
                ' The sensor data is sent only after the device block write returns FT_OK; any
                ' other result jumps to L1.
                result = Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, &H5500)
                If result = FT_ERRORS.FT_OK Then
                Else
                    GoTo L1
                End If
            Else
                GoTo L1
            End If
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        Exit Sub
' Reached only through the GoTo statements; Warning stays visible so the unsent change remains
' flagged.
L1:     MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub
#End Region

End Class
