' Exports the connected transducer's configuration to a semicolon-separated text file, keeps the
' calibration fields in step with their text boxes, and switches the process stage between off,
' scaled and profiled modes. The save path confirms first, re-reads the device, asks for a file
' name under a desktop folder, and then writes sections from module-level values. The three mode
' handlers share process_mode (0, 1, 2) and config_input_byte(1), which holds the same number. All
' three end in update_device, which copies the editor into HART_PROFILE_CONFIG and writes it to
' the device. The loading flag lets code change a mode control without running that control's
' handler.
Imports System.IO
Imports System.Management

Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form


    Private Sub SaveAllDataToPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAllDataToPC.Click
        Dim CSIDL As New specialfolder

        Dim MsgPrint = "Save Transducer Data to file?"

        ' Copies the editor's values into the configuration before the user is asked anything.
        editor_to_config()

        ' selected confirmed to save data???
        If MsgBox(MsgPrint, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            ' reload data from device
            Me.Cursor = Cursors.WaitCursor
            ' Calls the read handler directly so the values written below come from a fresh read.
            ' The cursor is set to wait again afterwards in case that handler restored it.
            ToolStripButtonRead_Click(1, Nothing)
            Me.Cursor = Cursors.WaitCursor

            ' set save location
            Dim MyFilePath = CSIDL.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            Dim Savepath As String

            ' Gives Desktop\<model> <supplier>\Transducer Data (.txt format). CreateDirectory also
            ' builds the model folder if it is missing.
            Savepath = System.IO.Path.Combine(MyFilePath, Customise.VALNOTRA1615_MODEL + " " + Customise.Supplier_Name + "\" + _
                                        "Transducer Data (.txt format)")

            ' Does directory exist ? No create it!
            If Not System.IO.Directory.Exists(Savepath) Then
                System.IO.Directory.CreateDirectory(Savepath)
            Else
                ' Yes directory exists 
            End If

            ' Get file / save path from user
            Welcome.SaveFileDialog.Title = "Save File"
            ' The filter has two identical *.txt entries. FilterIndex is 1-based, so the value 2
            ' below selects the second one.
            Welcome.SaveFileDialog.Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"
            ' The default name joins the unpadded hex of the expanded device type and the three
            ' device ID bytes. For example, ID bytes 5, 16 and 255 add "510FF".
            Welcome.SaveFileDialog.FileName = Path.Combine(Savepath, Hex(hart_device_block_comms.currentLongAddress.ExpandedDeviceType) + _
                                                           Hex(hart_device_block_comms.currentLongAddress.DeviceId(0)) + _
                                                           Hex(hart_device_block_comms.currentLongAddress.DeviceId(1)) + _
                                                           Hex(hart_device_block_comms.currentLongAddress.DeviceId(2)) + ".txt")
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = Savepath

            ' On cancel the cursor is restored and nothing is written. On OK the chosen path is
            ' stored in both my_filename and config_apppath.
            If Welcome.SaveFileDialog.ShowDialog <> DialogResult.OK Then
                MessageBox.Show("File save abandoned")
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            End If
        Else
            ' The user declined the confirmation, so only the cursor is restored.
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' *****************************************
        'write process variables to file
        Dim file As StreamWriter
        ' Append is False, so an existing file of that name is overwritten.
        file = New StreamWriter(my_filename, False)
        ' Finally disposes the writer even if a write throws. There is no Catch, so the error
        ' still propagates.
        Try
            ' title
            file.WriteLine(Customise.VALNOTRA1615_MODEL + "  Data;")

            file.WriteLine("Date ;" & Date.Now.ToString("ddd d MMM  yyyy HH:mm ") & ";")
            ' The format pads to at least nine digits, so 1234 becomes "000001234".
            file.WriteLine("S/No ;" & Format(Serial_Number, "00000000#") & ";")
            file.WriteLine(";;")

            'tag
            file.WriteLine("Device INFORMATION;;")
            ' Fields are separated by semicolons. Rows that start with ";" leave the first column
            ' empty, so the label falls in the second column.
            file.WriteLine(";;")
            file.WriteLine(";Tag No ;" & message_data.tag)
            file.WriteLine(";;")


            'SENSOR
            file.WriteLine("SENSOR;;")
            file.WriteLine(";;")

            ' With "###0.0", -5 is written as "-5.0" and 0 as "0.0".
            file.WriteLine(";Sensor Type ;  " & title & " Range (" & Format(profile_in_min, "###0.0") & " to " & Format(profile_in_max, "###0.0") & ")")

            ' The cold junction row is written only when hart_int(5) is 3 or from 10 to 15. When
            ' hart_int(4) is 0 it reads Auto; otherwise it shows the fixed value from
            ' hart_float(5).
            If hart_int(5) = 3 Or (hart_int(5) > 9 And hart_int(5) < 16) Then
                If hart_int(4) = 0 Then
                    file.WriteLine(";Cold Junction;Auto")
                Else
                    file.WriteLine(";Cold Junction;Fixed " & Format(hart_float(5), "#0.0"))
                End If
            End If


            ' The wire count is written only when hart_int(5) is 0 or 4. A hart_int(1) of 0 gives
            ' 3, 1 gives 4, and any other value gives 2.
            If hart_int(5) = 0 Or hart_int(5) = 4 Then
                If hart_int(1) = 0 Then
                    file.WriteLine(";No Wires;3")
                ElseIf hart_int(1) = 1 Then
                    file.WriteLine(";No Wires;4")
                Else
                    file.WriteLine(";No Wires;2")
                End If
            End If


            file.WriteLine(";Sensor A Offset ;" & Format(hart_float(2), "#0.0"))
            file.WriteLine(";Sensor A Fail ;" & Format(hart_float(3), "#0.0"))


            ' Sensor B rows are written only when hart_int(5) is above 4. The offset is read from
            ' index 12 and the fail value from index 4.
            If hart_int(5) > 4 Then
                file.WriteLine(";Sensor B Offset ;" & Format(hart_float(12), "#0.0"))
                file.WriteLine(";Sensor B Fail ;" & Format(hart_float(4), "#0.0"))
            End If

            If hart_int(2) > 0 Then
                file.WriteLine(";Sensor Preset On;" & Format(hart_float(1), "#0.0"))
            End If

            file.WriteLine(";;")

            file.WriteLine("PROCESS;;")
            file.WriteLine(";;")
            ' config_input_float holds the input range at 0 and 1 and the output range at 2 and 3.
            file.WriteLine(";Profiler Input Range;(" & Format(HART_PROFILE_CONFIG.config_input_float(0), "#0.0") & " To " & Format(HART_PROFILE_CONFIG.config_input_float(1), "#0.0") & ")")
            file.WriteLine(";Profiler Output Range;(" & Format(HART_PROFILE_CONFIG.config_input_float(2), "#0.0") & " To " & Format(HART_PROFILE_CONFIG.config_input_float(3), "#0.0") & ")")
            file.WriteLine(";Profiler Output Units;" & Convert_to_PV_units(logged_PV_units))
            file.WriteLine(";Profiler No Segments;" & HART_PROFILE_CONFIG.config_input_byte(2))


            file.WriteLine("Profiler;;")
            file.WriteLine("Point ;X " & profile_input_Units + " ;Y " & Convert_to_PV_units(logged_PV_units))

            Dim f As Integer = 0
            ' config_input_byte(2) is the segment count. Each row reads the pair at fp(f), fp(f+1)
            ' with f = 2i, so a count of 3 writes rows 1 to 3 from fp(0) to fp(5). A count of 0
            ' writes only the header.
            For i As Integer = 0 To CInt(HART_PROFILE_CONFIG.config_input_byte(2)) - 1
                file.WriteLine((i + 1) & ";" & Format(HART_PROFILE_CONFIG.fp(f), "#0.000") & ";" & Format(HART_PROFILE_CONFIG.fp(f + 1), "#0.000"))
                f = f + 2
            Next

            'OUTPUT
            file.WriteLine(";;")
            file.WriteLine("OUTPUT;;")
            file.WriteLine(";;")

            ' "#0" rounds damping to a whole number.
            file.WriteLine(";Damping " & Format(hart_float(0), "#0"))

            file.WriteLine(";PV Out Range ;(" & Format(hart_float(10), "#0.000") & " To " & Format(hart_float(11), "#0.000") & ") " & Convert_to_PV_units(logged_PV_units))
            file.WriteLine(";mA Out Range Limits ;(" & Format(hart_float(6), "#0.000") & " To " & Format(hart_float(7), "#0.000") & ") mA")
            file.WriteLine(";mA Out Fail Current ;" & Format(hart_float(9), "#0.000") & " mA")

            ' The fixed-current row is written only when hart_int(0) is above 0.
            If hart_int(0) > 0 Then
                file.WriteLine(";mA Out Fixed @ ;" & Format(hart_float(14), "#0.000") & " mA")
            End If

            file.WriteLine(";mA Trim @ 4mA ;" & Format(loopCurrentTrimPoint.lowerActual, "#0.000") & " mA")

            file.WriteLine(";mA Trim @ 20mA ;" & Format(loopCurrentTrimPoint.upperActual, "#0.000") & " mA")

            file.WriteLine(";;")

            'DIAGNOSTICS
            file.WriteLine("DIAGNOSTICS;;")
            file.WriteLine(";;")
            file.WriteLine(";Min Pv ;" & Format(Min_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units))
            file.WriteLine(";Max Pv ;" & Format(Max_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units))
            file.WriteLine(";Operation Time from Manfacture;" & Operating_time_from_manufacture)
            file.WriteLine(";Operation Time;" & Operating_time)

            'CALIBRATION
            file.WriteLine(";;")
            file.WriteLine("CALIBRATION;;")
            file.WriteLine(";;")

            file.WriteLine(";Calibration Date;" & calibration_date)
            file.WriteLine(";Calibration Cert No;" & calibration_cert)
            file.WriteLine(";Calibration By;" & cal_by)

            ' Close flushes the file. The Dispose in Finally then releases it a second time, which
            ' StreamWriter ignores.
            file.Close()
            Me.Cursor = Cursors.Default
        Finally
            If Not file Is Nothing Then
                file.Dispose()
            End If
        End Try

    End Sub

    
    Private Sub LblCalDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCalDate.TextChanged

    End Sub

    
    ''' <summary>
    ''' LostFocus and TextChanged both copy the box into cal_by, so the CALIBRATION section always
    ''' sees the latest text.
    ''' </summary>
    Private Sub txtCalBy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalBy.LostFocus
        cal_by = txtCalBy.Text
    End Sub

    Private Sub txtCalBy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalBy.TextChanged
        cal_by = txtCalBy.Text
    End Sub

    ''' <summary>
    ''' calibration_cert tracks its box the same way as cal_by.
    ''' </summary>
    Private Sub txtCalCertNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.LostFocus
        calibration_cert = txtCalCertNumber.Text
    End Sub

    
    Private Sub txtCalCertNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.TextChanged
        calibration_cert = txtCalCertNumber.Text
    End Sub
   
    ''' <summary>
    ''' Leaving profile mode discards the profile, so the user must confirm that first.
    ''' </summary>
    Private Sub ScaleOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaleOff.CheckedChanged
        Dim yes As String

        ' The handler also runs when ScaleOff is cleared. The Checked test further down limits the
        ' work to the case where it is selected.
        If loading Then Exit Sub

        ' check profiler state data will be overwritten
        If process_mode = 2 Then ' profile is active , data overwritten 
            yes = MsgBox("Profile setup will be lost if you continue, Continue ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
            If yes = vbNo Then
                ' loading is raised while the profile option is re-selected, so that option's
                ' handler exits early and profile mode is left as it was.
                loading = True
                ScalieProfileOn.Checked = True
                loading = False
                Exit Sub
            End If
        End If

        If ScaleOff.Checked Then
            
            ' process_mode and config_input_byte(1) both use 0 for off, 1 for scaled and 2 for
            ' profiled.
            process_mode = 0

            ' After the limits are set, 0 and 100 are pulled into the input range. With
            ' 50 to 200, PVLow ends at 50 and PVHigh stays at 100.
            PVLow.Minimum = profile_in_min
            PVLow.Maximum = profile_in_max
            PVLow.Value = Math.Min(Math.Max(0D, PVLow.Minimum), PVLow.Maximum)
            PVHigh.Minimum = profile_in_min
            PVHigh.Maximum = profile_in_max
            PVHigh.Value = Math.Min(Math.Max(100D, PVHigh.Minimum), PVHigh.Maximum)

            HART_PROFILE_CONFIG.config_input_byte(1) = 0
            ' In this mode the device is written before update_for_PV_signal_change runs. The
            ' other two modes call them in the reverse order.
            update_device()
            update_for_PV_signal_change()

            ' Only the fixed process-range labels stay visible. Warning stays shown until
            ' update_device succeeds.
            PanelScaling.Visible = False
            PanelSegments.Visible = False

            DataGridChannel.Visible = False
            LblInfoProcessRange.Visible = True
            Lbl_Profile_out_Range.Visible = True
            CboPVUnits.Visible = False
            lblInfoProcessUnits.Visible = False
            Warning.Visible = True
        End If

    End Sub

    Private Sub ScaleOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaleOn.CheckedChanged
        Dim yes As String
        ' Uses the same loading guard and profile-loss confirmation as ScaleOff.
        If loading Then Exit Sub

        ' check profiler state data will be overwritten
        If process_mode = 2 Then ' profile is active , data overwritten 
            yes = MsgBox("Profile setup will be lost if you continue, Continue ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "?")
            If yes = vbNo Then
                loading = True
                ScalieProfileOn.Checked = True
                loading = False
                Exit Sub
            End If
        End If

        If ScaleOn.Checked Then
            
            process_mode = 1

            HART_PROFILE_CONFIG.config_input_byte(1) = 1 ' 1 = scale on, 2 = profile on
            update_for_PV_signal_change()

            LblInfoProcessRange.Visible = False
            Lbl_Profile_out_Range.Visible = False

            PanelScaling.Visible = True
            PanelSegments.Visible = False

            DataGridChannel.Visible = False
            CboPVUnits.Visible = True
            lblInfoProcessUnits.Visible = True
            Warning.Visible = True
            ' The PV limits take the output range in ascending order. With ProfileOutLo at 100 and
            ' ProfileOutHi at 0, both controls get a minimum of 0 and a maximum of 100.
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
            ' The device is written after the new limits are in place.
            update_device()
        End If

    End Sub

    ''' <summary>
    ''' Entering profile mode discards nothing, so no confirmation is asked.
    ''' </summary>
    Private Sub ScalieProfileOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScalieProfileOn.CheckedChanged

        If loading Then Exit Sub

        If ScalieProfileOn.Checked Then
            process_mode = 2
            HART_PROFILE_CONFIG.config_input_byte(1) = 2 ' 1 = scale on, 2 = profile on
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
    End Sub

    ''' <summary>
    ''' Pushes the editor configuration to the device. Timer1 is stopped for the write and is
    ''' restarted whether the write succeeds or fails.
    ''' </summary>
    Private Sub update_device()
        Dim Res As FT_ERRORS

        Timer1.Enabled = False

        TextboxTag.Focus() ' remove all focus from numericupdown controls
        Me.Refresh()

        Me.Cursor = Cursors.WaitCursor

        ' The handler catches runtime errors from the calls below as well as the explicit jumps on
        ' a non-OK result.
        On Error GoTo update_device_error

        ' Process data is cleared, then the editor is copied into HART_PROFILE_CONFIG, which is
        ' the structure sent below.
        clear_process_data()
        editor_to_config()


        ' With "NO_DEVICE" nothing is sent, but the success path still runs and hides Warning.
        If dserial = "NO_DEVICE" Then

        Else
            ' The sensor data is written only after the device is selected with FT_OK.
            Res = Command_SET_HART_DEVICE(dserial, message_data, 1)
            If Res = FT_ERRORS.FT_OK Then


                Res = Command_WRITE_HART_SENSOR_DATA(dserial, HART_PROFILE_CONFIG, 1, 21760)
                If Res = FT_ERRORS.FT_OK Then

                Else
                    GoTo update_device_error
                End If
            Else
                GoTo update_device_error
            End If
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = False
        Exit Sub

' On failure Warning stays visible, which marks the editor as not yet written to the device.
update_device_error:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Warning.Visible = True
    End Sub


End Class
