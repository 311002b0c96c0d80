' Exports the connected transducer's configuration as a semicolon-separated text report, and
' switches the process mode between no scaling, linear scaling and a segmented profile. The export
' pushes editor values into the configuration and invokes the read handler. It then writes a
' report built from shared state: hart_int, hart_float, HART_PROFILE_CONFIG, the diagnostics
' values and the calibration fields. Each of the three mode handlers sets process_mode and
' config_input_byte(1) to the same value (0, 1 or 2), shows the matching panels and calls
' update_device, which sends the configuration to the device. The loading flag makes the mode
' handlers return at once while a radio button is being set from code.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancelling either the Yes/No prompt or the save dialog restores the default cursor and
    ''' returns before any file is opened.
    ''' </summary>
    Private Sub SaveAllDataToPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAllDataToPC.Click


        Dim special As specialfolder = New specialfolder
        Dim myFolder As String
        Dim question As String = "Save Transducer Data to file?"
        Dim point As Integer
        Dim start_index As Integer
        ' This runs before the question is asked, so editor values reach the configuration even
        ' when the user answers No.
        editor_to_config()

        If MsgBox(question, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            Cursor = Cursors.WaitCursor
            ' The read handler is called directly with 1 as sender, before the file is chosen.
            Call ToolStripButtonRead_Click(1, Nothing)

            ' The wait cursor is set again once the read call has returned.
            Cursor = Cursors.WaitCursor

            Dim Desktop As String
            Dim newdirectory As String
            Desktop = special.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            ' The target folder is Desktop\<model> <supplier>\Transducer Data (.txt format);
            ' CreateDirectory also creates a missing model folder above it.
            newdirectory = Path.Combine(Desktop, Customise.VALNOTRA210X_MODEL & " " & Customise.Supplier_Name & "\Transducer Data (.txt format)")

            If Not (System.IO.Directory.Exists(newdirectory)) Then
                System.IO.Directory.CreateDirectory(newdirectory)
            Else


            End If

            Welcome.SaveFileDialog.Title = "Save File"
            ' Both filter entries use the same *.txt pattern, and FilterIndex 2 selects the second
            ' one.
            Welcome.SaveFileDialog.Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"

            ' The default name joins the unpadded hex of the expanded device type and the three
            ' device id bytes. Type &HE0A5 with ids 1, &H2F and &H10 gives "E0A512F10.txt".
            Welcome.SaveFileDialog.FileName = Path.Combine(newdirectory, Hex(currentLongAddress.ExpandedDeviceType) & Hex(currentLongAddress.DeviceId(0)) & Hex(currentLongAddress.DeviceId(1)) & Hex(currentLongAddress.DeviceId(2)) & ".txt")

            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = newdirectory


            If Welcome.SaveFileDialog.ShowDialog() = DialogResult.OK Then
                ' my_filename is the path the writer below opens, and config_apppath receives the
                ' same path.
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName

            Else
                MessageBox.Show("File save abandoned")
                Cursor = Cursors.Default
                Return
            End If


        Else
            Cursor = Cursors.Default
            Return
        End If

        ' False overwrites an existing file instead of appending to it.
        Using fs As New System.IO.StreamWriter(my_filename, False)
            fs.WriteLine(Customise.VALNOTRA210X_MODEL & "  Data;")
            fs.WriteLine("Date ;" & Date.Now.ToString("ddd d MMM  yyyy HH:mm ") & ";")
            ' The eight zeros force at least eight digits, so serial 1234 is written as
            ' "00001234".
            fs.WriteLine("S/No ;" & Format(Serial_Number, "00000000#") & ";")
            fs.WriteLine(";;")
            fs.WriteLine("Device INFORMATION;;")
            fs.WriteLine(";;")
            fs.WriteLine(";Tag No ;" & message_data.tag)
            fs.WriteLine(";;")
            fs.WriteLine("SENSOR;;")
            fs.WriteLine(";;")

            fs.WriteLine(";Sensor Type ;  " & title & " Range (" & Format(profile_in_min, "###0.0") & " to " & Format(profile_in_max, "###0.0") & ")")

            ' And binds tighter than Or, so this matches type code 3 or codes 10 to 15. A
            ' hart_int(4) of 0 reports Auto; any other value reports the fixed value in
            ' hart_float(5).
            If hart_int(5) = 3 Or hart_int(5) > 9 And hart_int(5) < 16 Then
                If hart_int(4) = 0 Then
                    fs.WriteLine(";Cold Junction;Auto")
                Else
                    fs.WriteLine(";Cold Junction;Fixed " & Format(hart_float(5), "#0.0"))
                End If
            End If


            ' The wire count is written only for type codes 0 and 4. hart_int(1) of 0 gives 3
            ' wires, 1 gives 4, and any other value gives 2.
            If hart_int(5) = 0 Or hart_int(5) = 4 Then
                If hart_int(1) = 0 Then
                    fs.WriteLine(";No Wires;3")
                ElseIf hart_int(1) = 1 Then
                    fs.WriteLine(";No Wires;4")
                Else
                    fs.WriteLine(";No Wires;2")
                End If
            End If


            fs.WriteLine(";Sensor A Offset ;" & Format(hart_float(2), "#0.0"))
            fs.WriteLine(";Sensor A Fail ;" & Format(hart_float(3), "#0.0"))

            ' Sensor B rows appear only for type codes above 4. The offset comes from
            ' hart_float(12) and the fail value from hart_float(4).
            If hart_int(5) > 4 Then
                fs.WriteLine(";Sensor B Offset ;" & Format(hart_float(12), "#0.0"))
                fs.WriteLine(";Sensor B Fail ;" & Format(hart_float(4), "#0.0"))
            End If

            ' The preset row is written only when hart_int(2) is positive.
            If hart_int(2) > 0 Then
                fs.WriteLine(";Sensor Preset On;" & Format(hart_float(1), "#0.0"))
            End If

            fs.WriteLine(";;")
            fs.WriteLine("PROCESS;;")
            fs.WriteLine(";;")
            fs.WriteLine(";Profiler Input Range;(" & Format(HART_PROFILE_CONFIG.config_input_float(0), "#0.0") & " To " & Format(HART_PROFILE_CONFIG.config_input_float(1), "#0.0") & ")")
            fs.WriteLine(";Profiler Output Range;(" & Format(HART_PROFILE_CONFIG.config_input_float(2), "#0.0") & " To " & Format(HART_PROFILE_CONFIG.config_input_float(3), "#0.0") & ")")
            fs.WriteLine(";Profiler Output Units;" & _
                         Convert_to_PV_units(logged_PV_units))
            fs.WriteLine(";Profiler No Segments;" & HART_PROFILE_CONFIG.config_input_byte(HART_PROFILE.E_PROFILE_SEGMENTS))

            fs.WriteLine("Profiler;;")
            fs.WriteLine("Point ;X " & profile_input_Units & " ;Y " & Convert_to_PV_units(logged_PV_units))
            start_index = 0
            ' fp holds the points as consecutive X,Y pairs, and start_index steps by 2. With 3
            ' segments, rows 1 to 3 read fp(0) to fp(5). A count of 0 gives the range 0 To -1, so
            ' no rows are written.
            For point = 0 To HART_PROFILE_CONFIG.config_input_byte(HART_PROFILE.E_PROFILE_SEGMENTS) - 1
                fs.WriteLine(point + 1 & ";" & Format(HART_PROFILE_CONFIG.fp(start_index), "#0.000") & ";" & Format(HART_PROFILE_CONFIG.fp(start_index + 1), "#0.000"))
                start_index = start_index + 2
            Next

            fs.WriteLine(";;")
            fs.WriteLine("OUTPUT;;")
            fs.WriteLine(";;")
            ' The "#0" format rounds the damping to a whole number.
            fs.WriteLine(";Damping " & Format(hart_float(0), "#0"))


            fs.WriteLine(";PV Out Range ;" & _
                         "(" & Format(hart_float(10), "#0.000") & " To " & Format(hart_float(11), "#0.000") & ") " & _
                Convert_to_PV_units(logged_PV_units))

            fs.WriteLine(";mA Out Range Limits ;" & _
                         "(" & Format(hart_float(6), "#0.000") & " To " & Format(hart_float(7), "#0.000") & ") mA")

            fs.WriteLine(";mA Out Fail Current ;" & Format(hart_float(9), "#0.000") & " mA")

            ' The fixed-current row is written only when hart_int(0) is positive.
            If hart_int(0) > 0 Then
                fs.WriteLine(";mA Out Fixed @ ;" & Format(hart_float(14), "#0.000") & " mA")
            End If


            fs.WriteLine(";mA Trim @ 4mA ;" & Format(loopCurrentTrimPoint.lowerActual, "#0.000") & " mA")
            fs.WriteLine(";mA Trim @ 20mA ;" & Format(loopCurrentTrimPoint.upperActual, "#0.000") & " mA")


            fs.WriteLine(";;")
            fs.WriteLine("DIAGNOSTICS;;")
            fs.WriteLine(";;")


            fs.WriteLine(";Min Pv ;" & _
                         (Format(Min_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units)))

            fs.WriteLine(";Max Pv ;" & _
                         (Format(Max_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units)))


            fs.WriteLine(";Operation Time from Manfacture;" & Operating_time_from_manufacture)
            fs.WriteLine(";Operation Time;" & Operating_time)

            fs.WriteLine(";;")
            fs.WriteLine("CALIBRATION;;")
            fs.WriteLine(";;")
            fs.WriteLine(";Calibration Date;" & calibration_date)
            fs.WriteLine(";Calibration Cert No;" & calibration_cert)
            fs.WriteLine(";Calibration By;" & cal_by)

            fs.Close()
            Cursor = Cursors.Default

        End Using


    End Sub

    Private Sub LblCalDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCalDate.TextChanged

    End Sub

    ''' <summary>
    ''' cal_by is refreshed on every keystroke and again on focus loss, so the report takes the
    ''' latest text.
    ''' </summary>
    Private Sub txtCalBy_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalBy.LostFocus
        cal_by = txtCalBy.Text
    End Sub


    Private Sub txtCalBy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalBy.TextChanged
        cal_by = txtCalBy.Text
    End Sub

    ''' <summary>
    ''' calibration_cert is refreshed the same way as cal_by, on each keystroke and on focus loss.
    ''' </summary>
    Private Sub txtCalCertNumber_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.LostFocus
        calibration_cert = txtCalCertNumber.Text
    End Sub


    Private Sub txtCalCertNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.TextChanged
        calibration_cert = txtCalCertNumber.Text
    End Sub


    ''' <summary>
    ''' The handler runs for both checking and unchecking. The loading guard stops it when code
    ''' changes the buttons, as the No branch below does.
    ''' </summary>
    Private Sub ScaleOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaleOff.CheckedChanged
        If loading = True Then
            Return
        End If
        Dim profile_change_warning As String
        ' Leaving profile mode (2) asks for confirmation first. On No, ScalieProfileOn is
        ' re-checked with loading set, so its own handler does nothing, and this handler returns
        ' before any mode change.
        If process_mode = 2 Then
            profile_change_warning = MsgBox("Profile setup will be lost if you continue, Continue ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")

            If profile_change_warning = vbNo Then
                loading = True
                ScalieProfileOn.Checked = True
                loading = False
                Return
            End If

        End If


        ' Only the button that has just become checked acts. The unchecked one falls through with
        ' no effect.
        If ScaleOff.Checked = True Then
            process_mode = 0
            ' The new range is set first and Value is then clamped into it. With a range
            ' of 50 to 400, PVLow ends at 50 and PVHigh at 100.
            PVLow.Minimum = profile_in_min
            PVLow.Maximum = profile_in_max
            PVLow.Value = Math.Max(PVLow.Minimum, Math.Min(PVLow.Maximum, 0D))

            PVHigh.Minimum = profile_in_min
            PVHigh.Maximum = profile_in_max
            PVHigh.Value = Math.Max(PVHigh.Minimum, Math.Min(PVHigh.Maximum, 100D))
            ' Index 1 of config_input_byte carries the process mode to the device: 0 none, 1
            ' scaled, 2 profile.
            HART_PROFILE_CONFIG.config_input_byte(1) = 0
            update_device()
            Call update_for_PV_signal_change()


            ' With scaling off, only the range labels and the warning stay visible. The scaling,
            ' segment, grid and unit controls are hidden.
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
        If loading = True Then
            Return
        End If
        Dim profile_change_warning As String
        If process_mode = 2 Then
            profile_change_warning = MsgBox("Profile setup will be lost if you continue, Continue ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "?")

            If profile_change_warning = vbNo Then
                loading = True
                ScalieProfileOn.Checked = True
                loading = False
                Return
            End If

        End If

        ' Same confirmation as ScaleOff. Here the configuration is updated before the PV range
        ' limits are changed.
        If ScaleOn.Checked = True Then
            process_mode = 1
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
            ' The PV limits follow the profile output range in either order. ProfileOutLo 20 with
            ' ProfileOutHi 4 gives a Minimum of 4 and a Maximum of 20 on both controls.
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

    End Sub

    ''' <summary>
    ''' No confirmation is asked here because this handler enters profile mode rather than leaving
    ''' it.
    ''' </summary>
    Private Sub ScalieProfileOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScalieProfileOn.CheckedChanged
        If loading = True Then
            Return
        End If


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
            update_device()

        End If

    End Sub

    ''' <summary>
    ''' Timer1 is stopped for the whole exchange. It is re-enabled on both the success path and the
    ''' error path, and the Warning label is hidden only on success.
    ''' </summary>
    Private Sub update_device()
        Timer1.Enabled = False
        TextboxTag.Focus()
        Refresh()
        Cursor = Cursors.WaitCursor
        ' Runtime errors in clear_process_data, editor_to_config or either command also jump to
        ' err1.
        On Error GoTo err1
        Call clear_process_data()
        editor_to_config()
        ' With the "NO_DEVICE" serial both commands are skipped, yet the success path still runs:
        ' the timer restarts and the warning is hidden.
        If dserial = "NO_DEVICE" Then
            '# run in demo mode
        Else
            If Command_SET_HART_DEVICE(dserial, message_data, 1) = FT_ERRORS.FT_OK Then

                ' The sensor data is written only after the set-device command returns FT_OK. Any
                ' other result from either command goes to err1.
                If Command_WRITE_HART_SENSOR_DATA(dserial, _
                                                  HART_PROFILE_CONFIG, _
                                                  1, _
                                                  &H5500) = FT_ERRORS.FT_OK Then

                Else
                    GoTo err1
                End If
            Else
                GoTo err1
            End If
        End If
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Warning.Visible = False

        ' Return keeps the success path from falling into the err1 block.
        Return
err1:
        ' The error path shows a message, restores the cursor and timer, and leaves the Warning
        ' label visible.
        MsgBox("error loading data")
        Cursor = Cursors.Default
        Timer1.Enabled = True

        Cursor = Cursors.Default
        Warning.Visible = True

    End Sub
End Class
