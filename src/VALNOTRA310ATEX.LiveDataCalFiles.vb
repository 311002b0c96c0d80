' Reads live process values from a HART device and shows them on the form, and saves or loads
' transducer calibration as a raw .hex byte file. ReadLiveData_Click stops Timer1 and refreshes
' history. It then fills MY_HART_PROCESS_DATA and formats its elements using the sensor type code
' in hart_int(5). SaveCal_Click runs the read handlers and then writes cal_hex_buffer to a file
' the user picks. LoadCal_Click fills cal_hex_buffer from a file, decodes it into HART_CAL, shows
' the values and writes the calibration to the device. my_filename, config_apppath and
' cal_hex_buffer are shared by the save and load paths.
Partial Public Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    Private Sub ReadLiveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadLiveData.Click

        ' Timer1 stays stopped for the whole read and is turned back on only at the normal end and
        ' at skip, so any new early exit must pass through one of those.
        Me.ActiveControl = Nothing
        Timer1.Enabled = False

        Cursor = Cursors.WaitCursor
        ' Any runtime error from here on, including one in the history handler, jumps to skip.
        ' There the timer and cursor are restored with no message, so fields already written stay
        ' as they are.
        On Error GoTo skip
        ' The history handler is called with a sender of 1 and no event args, so every live read
        ' refreshes history first.
        ButtonReadHistory_Click(1, Nothing)

        Dim ft_Status As FT_ERRORS


        ' Fills MY_HART_PROCESS_DATA.HART_PROCESS_DATA and returns an FT_ERRORS status.
        ft_Status = Command_READ_HART_CHANNEL_PROCESS(dserial, MY_HART_PROCESS_DATA, 1)

        ' On any status other than FT_OK nothing on the form is changed.
        If ft_Status <> FT_ERRORS.FT_OK Then
            GoTo skip

        End If


        ' Values are shown only when element 16 is 0. Any other value clears the display and puts
        ' "Loop Off" in SensorA.
        If (MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0) Then

            Me.clear_process_data()

            ' hart_int(5) sets the decimal places for the profile, sensor and PV values: 0 gives
            ' two places and 1 gives one place. 15 gives three places for a sensor within -200 to
            ' under 200 and one place otherwise, and every other code gives one place.
            If hart_int(5) = 0 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.00") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.00") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.00") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.00")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.00") & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.00")
            ElseIf hart_int(5) = 1 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
            ElseIf hart_int(5) = 15 Then 'RTD 4 - 20mA, 1 200m
                'standard sensor a and b so 3 decimal places
                If Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") >= -200 And Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") < 200 Then
                    ' The three-place Format result is a string and is converted back to a number
                    ' for the range test. For example, 150.1234 passes and shows as 150.123, while
                    ' 250.5 fails and takes the one-place branch below.
                    ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") & " " & profile_input_Units
                    SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") & " " & profile_input_Units
                    Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.000")
                    PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.000") & " " & PV_units
                    Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.000")
                Else
                    ' This branch also sets ProfileIn and PV to one place, so their precision
                    ' follows sensor A's range and not their own values.
                    ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                    SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                    Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                    PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                    Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                End If

                ' Sensor B gets its own range test, so A and B can show different precision in the
                ' same read.
                If Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") >= -200 And Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") < 200 Then
                    SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") & " " & profile_input_Units
                Else
                    SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                End If

            ElseIf hart_int(5) = 15 Then 'RTD 20 - 4mA
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
            ElseIf hart_int(5) = 23 Then 'thermocouples
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
            Else
                ' Codes not matched above fall through to one decimal place.
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
            End If

            ' Percent and mA always show three places and ambient one place, whatever the sensor
            ' type.
            Percent_out_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "###0.000") & " %"
            Data_3 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "####0.000")
            mA_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "###0.000") & " mA"
            Data_4 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "####0.000")
            ambient_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "###0.0") & " °C"
            Data_5 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "####0.0")

            ' Data_6 to Data_8 are emptied on each read, so they never carry values from an
            ' earlier read.
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            ' Raw readings from elements 10 to 13 are shown to three places with no units.
            lbl_raw_ohms.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(10), "####0.000")
            lbl_raw_sw.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(11), "####0.000")
            lbl_raw_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(12), "####0.000")
            lbl_raw_TC_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(13), "####0.000")
            ' An element 19 above 0.1 shows the multidrop message, and anything else clears it.
            If (MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19)) > 0.1 Then
                lblLoopOff.Text = "Multidrop mode. Loop not enabled."
            Else
                lblLoopOff.Text = ""
            End If

        Else
            ' The display is cleared before the message, so no stale values remain beside "Loop
            ' Off".
            Me.clear_process_data()
            SensorA.Text = "Loop Off"
        End If

        Timer1.Enabled = True

        Cursor = Cursors.Default
        Exit Sub
skip:
        ' This is the error path. It resumes polling and resets the cursor like the normal end
        ' does but reports nothing.
        Timer1.Enabled = True
        Cursor = Cursors.Default
    End Sub


    Private Sub SaveCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCal.Click
        Dim special_folder As New specialfolder
        Dim file_path As String
        Dim cal_path As String
        Dim message As String

        On Error GoTo skip
        Cursor = Cursors.WaitCursor
        message = "Save Transducer Calibration to file?"

        '  Ask the user if they want to save data.
        If MsgBox(message, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' After Yes, the wait cursor is set again around the read handlers.
            Cursor = Cursors.WaitCursor
            ' Both handlers are called with a sender of 1 before the file dialog, so the device is
            ' read each time a save is confirmed.
            ToolStripButtonRead_Click(1, Nothing)
            cmdReadCal_Click(1, Nothing)
            Cursor = Cursors.WaitCursor

            ' The folder is Desktop joined with "<model> <supplier>\ Calibration". For model M and
            ' supplier S this gives Desktop\M S\ Calibration, where the last folder name starts
            ' with a space.
            file_path = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            cal_path = IO.Path.Combine(file_path, VALNOTRA310X_MODEL & " " & Supplier_Name & "\ Calibration")

            ' The folder is created when missing so the dialog can open in it. CreateDirectory
            ' also makes the parent folder.
            If Not System.IO.Directory.Exists(cal_path) Then
                System.IO.Directory.CreateDirectory(cal_path)
            Else
            End If

            Welcome.SaveFileDialog.Title = "Save File"
            ' The filter lists the same entry twice, and FilterIndex counts from 1, so 2 picks the
            ' second entry.
            Welcome.SaveFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            ' The default name is "<serial> Calibration.hex". Load proposes the same name, so a
            ' saved file is offered back on load.
            Welcome.SaveFileDialog.FileName = IO.Path.Combine(cal_path, Serial_Number & " " & "Calibration.hex")
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = cal_path
            If Welcome.SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The chosen path goes to both shared fields. Afterward every byte of
                ' cal_hex_buffer is written to it, replacing any existing file.
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                ' Cancelling shows a message and writes nothing.
                MessageBox.Show("File save abandoned")
                Cursor = Cursors.Default
                Exit Sub
            End If

        Else
            Cursor = Cursors.Default
            Exit Sub
        End If

        'Open file for writing
        System.IO.File.WriteAllBytes(my_filename, cal_hex_buffer)

        Cursor = Cursors.Default
        Exit Sub
skip:
        ' On an error, loading is cleared, the user is told, and the routine ends without writing
        ' the file.
        Globals.loading = False
        Cursor = Cursors.Default
        MessageBox.Show("Save did not work: " & Err.Description)
    End Sub

    Private Sub LoadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadCal.Click

        Dim general_index As Integer
        Dim message As String
        ' The desktop path is found the same way as in SaveCal_Click, so both look in the same
        ' folder.
        Dim special_folder As New specialfolder
        Dim file_path As String
        Dim cal_path As String

        ' Any error after this point shows a fixed message, and the device write below is not
        ' reached.
        On Error GoTo skip
        Cursor = Cursors.WaitCursor
        message = "Load Transducer Calibration from file?"

        If MsgBox(message, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            file_path = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            cal_path = IO.Path.Combine(file_path, VALNOTRA310X_MODEL & " " & Supplier_Name & "\ Calibration")

            ' A missing folder only triggers a warning. The dialog still opens so the user can
            ' browse elsewhere.
            If Not System.IO.Directory.Exists(cal_path) Then
                System.Windows.Forms.MessageBox.Show("Normal file path does not exist, please search for your calibration data")
            Else
            End If

            Welcome.LoadFileDialog.Title = "Open Existing File"

            Welcome.LoadFileDialog.FileName = IO.Path.Combine(cal_path, Serial_Number & " " & "Calibration.hex")

            Welcome.LoadFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only an OK result goes on to read the file. Cancel exits with nothing changed.
                my_filename = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                Cursor = Cursors.Default
                Exit Sub
            End If

        Else
            Cursor = Cursors.Default
            Exit Sub
        End If


        Cursor = Cursors.WaitCursor
        ' The whole file replaces the previous contents of cal_hex_buffer.
        cal_hex_buffer = System.IO.File.ReadAllBytes(my_filename)

        ' Bytes 0 to 31 hold eight 4-byte floats for out_cal. out_cal(i) starts at i*4, so
        ' out_cal(5) is read from bytes 20 to 23.
        For general_index = 0 To 7
            HART_CAL.out_cal(general_index) = TransferByteArray2Float(general_index * 4, cal_hex_buffer)
        Next general_index

        ' Bytes 32 to 95 hold sixteen floats for in_cal, starting at i*4+32. For example,
        ' in_cal(3) starts at byte 44, so decoding reads 96 bytes in all.
        For general_index = 0 To 15
            HART_CAL.in_cal(general_index) = TransferByteArray2Float(general_index * 4 + 32, cal_hex_buffer)
        Next general_index
        ' Only in_cal(0) to in_cal(9) and out_cal(0) and out_cal(1) are shown. The other decoded
        ' values stay in HART_CAL without being displayed.
        textCal50R.Text = Format(HART_CAL.in_cal(0), "###0.000")
        textCal500R.Text = Format(HART_CAL.in_cal(1), "###0.000")
        textCal2000R.Text = Format(HART_CAL.in_cal(2), "###0.000")
        textCal10000R.Text = Format(HART_CAL.in_cal(3), "###0.000")
        txtCal0m_A.Text = Format(HART_CAL.in_cal(4), "##0.000")
        textCal200mV_A.Text = Format(HART_CAL.in_cal(5), "###0.000")
        TxtCal1000mV_A.Text = Format(HART_CAL.in_cal(6), "##0.000")
        txtcal_0mV_B.Text = Format(HART_CAL.in_cal(7), "##0.000")
        txtCal_200mV_B.Text = Format(HART_CAL.in_cal(8), "###0.000")
        TxtCal1000mV_B.Text = Format(HART_CAL.in_cal(9), "##0.000")
        TxtCalData_0_5mA_1.Text = Format(HART_CAL.out_cal(0), "###0.000")
        TxtCalData_19_5mA_1.Text = Format(HART_CAL.out_cal(1), "##0.000")

        ' Format returns a string, which is converted back to a number for this test. An
        ' out_cal(4) of 1 selects VALNOTRA210X and 2 selects VALNOTRA310X. Any other value leaves both radio
        ' buttons as they were.
        If Format(HART_CAL.out_cal(4), "##0.000") = 1 Then
            RadVALNOTRA210X.Checked = True
            RadVALNOTRA310X.Checked = False
        ElseIf Format(HART_CAL.out_cal(4), "##0.000") = 2 Then
            RadVALNOTRA210X.Checked = False
            RadVALNOTRA310X.Checked = True
        End If

        ' The device write comes only after HART_CAL is filled and the fields are updated.
        ' Declining, cancelling or an earlier error skips it.
        Command_WRITE_HART_CAL_DATA(dserial, 1, 6272)
        Cursor = Cursors.Default
        Exit Sub
skip:
        ' The same message appears whether the read, the decoding or the device write failed.
        MessageBox.Show("Save did not work")
        Cursor = Cursors.Default
    End Sub

End Class
