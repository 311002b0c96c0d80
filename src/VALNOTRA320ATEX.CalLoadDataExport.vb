' Loads a transducer calibration from a .hex file and exports the device's configuration and
' diagnostics to a semicolon-separated .txt file. The load path reads the file's raw bytes into
' HART_CAL's output and input float arrays, shows some of them in the form's text boxes, then
' calls Command_WRITE_HART_CAL_DATA. The save path first calls editor_to_config and the read
' button's handler so the shared values it writes are refreshed: hart_int, hart_float,
' HART_PROFILE_CONFIG, message_data and the others. Both paths set my_filename and config_apppath
' from the file chosen in the dialog. The calibration text boxes keep cal_by and calibration_cert
' current for the export.
Partial Public Class VALNOTRA320ATEX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the first input calibration value, in_cal(0), after a calibration file is loaded.
    ''' </summary>
    Public WithEvents textCal50R As System.Windows.Forms.TextBox

#Region "filing"

    '-----------------------------------------------------------------------
    ' LOAD CALIBRATION FROM FILE
    '-----------------------------------------------------------------------

    Private Sub LoadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadCal.Click
        Dim fs As New specialfolder
        ' From here on, any run-time error jumps to L0, which shows a message and restores the
        ' default cursor. A failed file read is one such error.
        On Error GoTo L0

        Me.Cursor = Cursors.WaitCursor
        Dim txt As String = "Load Transducer Calibration from file?"
        If MsgBox(txt, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Dim desktopfolder As String
            Dim devicefolder As String

            desktopfolder = fs.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            devicefolder = System.IO.Path.Combine(desktopfolder, Customise.VALNOTRA310X_MODEL & " " & Customise.Supplier_Name & "\ Calibration")

            ' A missing default folder only raises a notice. The dialog still opens, so the user
            ' can browse elsewhere.
            If System.IO.Directory.Exists(devicefolder) = False Then
                MessageBox.Show("Normal file path does not exist, please search for your calibration data")
            Else

            End If

            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' The suggested file name is the serial number followed by " Calibration.hex", placed
            ' in the default folder.
            Welcome.LoadFileDialog.FileName = System.IO.Path.Combine(devicefolder, Serial_Number & " Calibration.hex")
            Welcome.LoadFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            ' Both filter entries are identical, so index 2 shows the same .hex filter as index 1.
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            ' Cancelling here restores the cursor and leaves HART_CAL and the device untouched.
            If Welcome.LoadFileDialog.ShowDialog() = DialogResult.OK Then
                my_filename = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' The whole file is read at once, and every value below is taken from this buffer by byte
        ' offset.
        cal_hex_buffer = System.IO.File.ReadAllBytes(my_filename)

        Dim n As Integer

        ' Eight output calibration floats sit four bytes apart from byte 0, so n = 3 reads from
        ' offset 12 and the last one from offset 28.
        For n = 0 To 7
            With HART_CAL
                .out_cal(n) = TransferByteArray2Float(n * 4, cal_hex_buffer)
            End With
        Next

        ' Sixteen input calibration floats follow from byte 32, so in_cal(0) starts at byte 32 and
        ' in_cal(15) at byte 92.
        For n = 0 To 15
            With HART_CAL
                .in_cal(n) = TransferByteArray2Float(n * 4 + 32, cal_hex_buffer)
            End With
        Next
        ' Only in_cal(0) to in_cal(9) and out_cal(0) to out_cal(1) are displayed; the other loaded
        ' values stay only in HART_CAL. Each format keeps three decimals, so 49.98765 shows as
        ' "49.988".
        With HART_CAL
            textCal50R.Text = Format(.in_cal(0), "###0.000")
            textCal500R.Text = Format(.in_cal(1), "###0.000")
            textCal2000R.Text = Format(.in_cal(2), "###0.000")
            textCal10000R.Text = Format(.in_cal(3), "###0.000")

            txtCal0m_A.Text = Format(.in_cal(4), "##0.000")
            textCal200mV_A.Text = Format(.in_cal(5), "###0.000")
            TxtCal1000mV_A.Text = Format(.in_cal(6), "##0.000")

            txtcal_0mV_B.Text = Format(.in_cal(7), "##0.000")
            txtCal_200mV_B.Text = Format(.in_cal(8), "###0.000")
            TxtCal1000mV_B.Text = Format(.in_cal(9), "##0.000")

            TxtCalData_0_5mA_1.Text = Format(.out_cal(0), "###0.000")
            TxtCalData_19_5mA_1.Text = Format(.out_cal(1), "##0.000")

        End With

        ' The call comes only after HART_CAL has been filled, so it works on the values just read
        ' from the file.
        Command_WRITE_HART_CAL_DATA(dserial, 1, &H1880)
        Me.Cursor = Cursors.Default
        Exit Sub

' This label is reached only through the On Error jump, because the normal path exits just above.
L0:
        MessageBox.Show("Save did not work")
        Me.Cursor = Cursors.Default

    End Sub

    '----------------------------------------------------------------------------
    ' SAVE ALL DATA TO PC as txt
    '----------------------------------------------------------------------------

    Private Sub SaveAllDataToPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAllDataToPC.Click
        Dim fs As New specialfolder

        Dim txt As String = "Save Transducer Data to file?"
        Dim found As Boolean

        ' This runs before the confirmation prompt, so it happens even if the user then declines
        ' the save.
        editor_to_config()

        found = MsgBox(txt, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes
        If found = True Then

            'get attributes from controller
            Me.Cursor = Cursors.WaitCursor
            ' This calls the read button's handler directly to refresh the values written below.
            ' The cursor is set again afterwards so it stays a wait cursor while the file is
            ' written.
            ToolStripButtonRead_Click(1, Nothing)
            Me.Cursor = Cursors.WaitCursor

            'THIS IS TEXT

            Dim desktopfolder As String
            Dim devicefolder As String

            desktopfolder = fs.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            devicefolder = System.IO.Path.Combine(desktopfolder, VALNOTRA320_MODEL & " " & Customise.Supplier_Name & "\Transducer Data (.txt format)")
            ' Here found is reused to mean the folder is missing. A missing folder is then
            ' created, whereas the load path only warns.
            found = System.IO.Directory.Exists(devicefolder) = False
            If found Then
                System.IO.Directory.CreateDirectory(devicefolder)
            Else

            End If

            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.txt)|*.txt|All files (*.txt)|*.txt"
            ' Hex output here is not padded. ExpandedDeviceType &H1234 with device IDs 5, &HAB and
            ' 0 gives "12345AB0.txt", while the Unique ID line below pads each ID byte and prints
            ' "123405AB00".
            Welcome.SaveFileDialog.FileName = System.IO.Path.Combine(devicefolder, (Hex(currentLongAddress.ExpandedDeviceType) & Hex((currentLongAddress.DeviceId(0))) & Hex(currentLongAddress.DeviceId(1)) & Hex(currentLongAddress.DeviceId(2)) & ".txt"))
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = devicefolder

            ' A cancelled dialog shows a notice and exits before any file is opened.
            found = Welcome.SaveFileDialog.ShowDialog() = DialogResult.OK
            If found = True Then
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
        Dim idx As Int32
        'now do the write to file.

        Using sw As New System.IO.StreamWriter(my_filename, False)

            'THIS IS TEXT

            sw.WriteLine(VALNOTRA320_MODEL & "  Data;")
            ' The writer was opened with append False, so a file of the same name is replaced. The
            ' date shows the abbreviated weekday, day, month name, four-digit year and 24-hour
            ' time.
            sw.WriteLine("Date ;" & Date.Now.ToString("ddd d MMM  yyyy HH:mm ") & ";")
            ' The format pads to nine digits, so serial number 1234 prints as "000001234".
            sw.WriteLine("S/No ;" & Format(Serial_Number, "00000000#") & ";")
            sw.WriteLine(";;")
            sw.WriteLine("HART INFORMATION;;")
            sw.WriteLine(";;")

            sw.WriteLine(";Description ;" & message_data.description)
            sw.WriteLine(";Tag No ;" & message_data.tag)
            sw.WriteLine(";Long Tag No ;" & message_data.long_tag)
            sw.WriteLine(";Message ;" & message_data.message)
            ' The + binds tighter than &, so the year is added numerically before joining. A
            ' stored 120 prints as 2020.
            sw.WriteLine(";Tag Date ;" & message_data.tag_date.day & "/" & message_data.tag_date.month & "/" & message_data.tag_date.year + 1900)
            sw.WriteLine(";Final Assy No ;" & hpsSlaveInfo.AssemblyNumber)

            sw.WriteLine(";Config Changes ;" & configurationChangedCounter)

            sw.WriteLine(";Poll Address ;" & poll_address)


            ' Masking keeps the high byte and dividing by 256 shifts it down. ExpandedDeviceType
            ' &H1234 gives &H1200 / 256 = 18, which prints as "12".
            sw.WriteLine(";Manufacturers ID ;" & Hex((currentLongAddress.ExpandedDeviceType And &HFF00UL) / 256))
            sw.WriteLine(";Extd Manufacturers ID ;" & Hex(hpsSlaveInfo.ManufacturerId And &HFF))
            ' Only the low byte is kept, so &H1234 prints as "34".
            sw.WriteLine(";Short ID ;" & Hex(currentLongAddress.ExpandedDeviceType And &HFF))
            sw.WriteLine(";Distribruters ID ;" & Hex(hpsSlaveInfo.DistributerId))

            ' Multiplying by 256 moves the low byte into the high byte before the mask, so a
            ' DistributerId of &H37 prints as "3700".
            sw.WriteLine(";Extd Distribruters ID ;" & Hex((hpsSlaveInfo.DistributerId * 256) And &HFF00))

            sw.WriteLine(";Hart Revision ;" & hpsSlaveInfo.RevisionInfo.UniversalCommandDocument.ToString)
            sw.WriteLine(";Device Revision ;" & hpsSlaveInfo.RevisionInfo.TransmitterSpecificDocument.ToString)
            sw.WriteLine(";Software  Revision ;" & hpsSlaveInfo.RevisionInfo.SoftwareRevisionLevel.ToString & ";;;")
            ' PadLeft gives each device ID byte two hex digits, so the three ID bytes always take
            ' six characters after the device type.
            sw.WriteLine(";Unique ID ;" & Hex(currentLongAddress.ExpandedDeviceType) & Hex(currentLongAddress.DeviceId(0)).PadLeft(2, "0"c) & Hex(currentLongAddress.DeviceId(1)).PadLeft(2, "0"c) & Hex(currentLongAddress.DeviceId(2)).PadLeft(2, "0"c))
            sw.WriteLine(";No Pre Ambles ;" & hpsSlaveInfo.NumOfRequestPreambles)
            sw.WriteLine(";Device ID0 ;" & Hex(currentLongAddress.DeviceId(0)))
            sw.WriteLine(";Device ID1 ;" & Hex(currentLongAddress.DeviceId(1)))
            sw.WriteLine(";Device ID2 ;" & Hex(currentLongAddress.DeviceId(2)))
            sw.WriteLine(";No Dev Variables ;" & Number_of_device_variables)
            sw.WriteLine(";Device Profile ;" & hpsSlaveInfo.DeviceProfile)
            sw.WriteLine(";Extended Device Status ;" & extended_device_status)


            sw.WriteLine(";;")
            sw.WriteLine("SENSOR;;")
            sw.WriteLine(";;")

            sw.WriteLine(";Sensor Type ;  " & title & " Range (" & Format(min_sensor_range, "###0.0") & " to " & Format(max_sensor_range, "###0.0") & ")")

            ' hart_int(5) selects the sensor type. The cold junction line appears only for type 3
            ' or types 10 to 15. It shows Auto when hart_int(4) is 0 and otherwise the fixed value
            ' in hart_float(5).
            If (hart_int(5) = 3) Or ((hart_int(5) > 9) And (hart_int(5) < 16)) Then
                If hart_int(4) = 0 Then
                    sw.WriteLine(";Cold Junction;Auto")
                Else
                    sw.WriteLine(";Cold Junction;Fixed " & Format(hart_float(5), "#0.0"))
                End If
            End If

            ' The wire count is written only for types 0 and 4. A hart_int(1) of 0 means 3 wires,
            ' 1 means 4, and any other value means 2.
            If ((hart_int(5) = 0) Or (hart_int(5) = 4)) Then
                If hart_int(1) = 0 Then
                    sw.WriteLine(";No Wires;3")
                ElseIf hart_int(1) = 1 Then
                    sw.WriteLine(";No Wires;4")
                Else
                    sw.WriteLine(";No Wires;2")
                End If
            End If

            sw.WriteLine(";Sensor A Offset ;" & Format(hart_float(2), "#0.0"))
            sw.WriteLine(";Sensor A Fail ;" & Format(hart_float(3), "#0.0"))

            ' Sensor B lines appear only for types above 4. Its offset comes from hart_float(12)
            ' and its fail value from hart_float(4).
            If hart_int(5) > 4 Then
                sw.WriteLine(";Sensor B Offset ;" & Format(hart_float(12), "#0.0"))
                sw.WriteLine(";Sensor B Fail ;" & Format(hart_float(4), "#0.0"))
            End If
            ' The preset value is written only when hart_int(2) is greater than zero.
            If hart_int(2) > 0 Then sw.WriteLine(";Sensor Preset On;" & Format(hart_float(1), "#0.0"))


            sw.WriteLine(";;")
            sw.WriteLine("PROCESS;;")
            sw.WriteLine(";;")
            sw.WriteLine(";Profiler Input Range;(" & Format(HART_PROFILE_CONFIG.config_input_float(0), "#0.0") & " To " & Format(HART_PROFILE_CONFIG.config_input_float(1), "#0.0") & ")")
            sw.WriteLine(";Profiler Output Range;(" & Format(HART_PROFILE_CONFIG.config_input_float(2), "#0.0") & " To " & Format(HART_PROFILE_CONFIG.config_input_float(3), "#0.0") & ")")
            sw.WriteLine(";Profiler Output Units;" & Convert_to_PV_units(logged_PV_units))
            sw.WriteLine(";Profiler No Segments;" & HART_PROFILE_CONFIG.config_input_byte(2))
            sw.WriteLine("Profiler;;")
            sw.WriteLine("Point ;X " & profile_input_Units & " ;Y " & Convert_to_PV_units(logged_PV_units))

            idx = 0
            ' fp holds X and Y values interleaved, so idx steps by two. With three segments,
            ' points 1 to 3 read fp(0)/fp(1), fp(2)/fp(3) and fp(4)/fp(5). A segment count of zero
            ' writes no points.
            For idx2 As Integer = 0 To CInt(HART_PROFILE_CONFIG.config_input_byte(2)) - 1
                sw.WriteLine(idx2 + 1 & ";" & Format(HART_PROFILE_CONFIG.fp(idx), "#0.000") & ";" & Format(HART_PROFILE_CONFIG.fp(idx + 1), "#0.000"))
                idx = idx + 2
            Next

            sw.WriteLine(";;")
            sw.WriteLine("OUTPUT;;")
            sw.WriteLine(";;")
            ' The "#0" format rounds the damping value to a whole number.
            sw.WriteLine(";Damping " & Format(hart_float(0), "#0"))
            sw.WriteLine(";PV Out Range ;(" & Format(hart_float(10), "#0.000") & " To " & Format(hart_float(11), "#0.000") & ") " & Convert_to_PV_units(logged_PV_units))
            sw.WriteLine(";mA Out Range Limits ;(" & Format(hart_float(6), "#0.000") & " To " & Format(hart_float(7), "#0.000") & ") mA")
            sw.WriteLine(";mA Out Fail Current ;" & Format(hart_float(9), "#0.000") & " mA")
            ' The fixed-current line appears only when hart_int(0) is above zero.
            If hart_int(0) > 0 Then sw.WriteLine(";mA Out Fixed @ ;" & Format(hart_float(14), "#0.000") & " mA")
            sw.WriteLine(";mA Trim @ 4mA ;" & Format(loopCurrentTrimPoint.lowerActual, "#0.000") & " mA")
            sw.WriteLine(";mA Trim @ 20mA ;" & Format(loopCurrentTrimPoint.upperActual, "#0.000") & " mA")

            sw.WriteLine(";;")
            sw.WriteLine("DIAGNOSTICS;;")
            sw.WriteLine(";;")

            sw.WriteLine(";Min Pv ;" & Format(Min_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units))
            sw.WriteLine(";Max Pv ;" & Format(Max_PV, "#0.000") & " " & Convert_to_PV_units(logged_PV_units))

            sw.WriteLine(";No Power Ups;" & Format(Number_Starts, "#0"))
            sw.WriteLine(";Operation Time from Manufacture;" & Operating_time_from_manufacture)
            sw.WriteLine(";Operation Time;" & Operating_time)

            sw.WriteLine(";;")
            sw.WriteLine("CALIBRATION;;")
            sw.WriteLine(";;")

            ' These three values come from the fields that the text box handlers below keep in
            ' step with the form.
            sw.WriteLine(";Calibration Date;" & calibration_date)
            sw.WriteLine(";Calibration Cert No;" & calibration_cert)
            sw.WriteLine(";Calibration By;" & cal_by)
            ' Close flushes and releases the file, and the dispose at End Using then has nothing
            ' left to do.
            sw.Close()

            Me.Cursor = Cursors.Default

        End Using

    End Sub

    Private Sub LblCalDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblCalDate.TextChanged
    End Sub

    Private Sub txtCalBy_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalBy.LostFocus
        ' cal_by is updated on each keystroke and again when the box loses focus, so the export
        ' sees the current text.
        cal_by = txtCalBy.Text
    End Sub

    Private Sub txtCalBy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalBy.TextChanged
        cal_by = txtCalBy.Text
    End Sub

    Private Sub txtCalCertNumber_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.LostFocus
        ' calibration_cert is updated the same way as cal_by, on each keystroke and on losing
        ' focus, for the CALIBRATION section of the export.
        calibration_cert = txtCalCertNumber.Text
    End Sub

    Private Sub txtCalCertNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalCertNumber.TextChanged
        calibration_cert = txtCalCertNumber.Text
    End Sub
#End Region
    Private Sub update_device()
    End Sub

End Class
