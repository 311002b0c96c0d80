' Handles three form actions: reading live process values from the device, saving the calibration
' byte buffer to a .hex file, and loading such a file back into the calibration arrays and the
' device. The live read fills MY_HART_PROCESS_DATA and shows it with a number of decimals chosen
' by hart_int(5). Save and load share cal_hex_buffer, my_filename and config_apppath, and both
' offer the same default path under the desktop. Each handler uses On Error GoTo so the cursor is
' set back to default on both normal and error exits.
Imports System.IO

Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

    Private Sub ReadLiveData_Click(sender As Object, e As EventArgs) Handles ReadLiveData.Click
        Dim res As FT_ERRORS

        Me.ActiveControl = Nothing
        ' Timer1 is held off for the whole read and turned back on at both exits, normal and
        ' error.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo ErrorHandler
        ' The history handler runs first, with 1 as sender and no event args, before the process
        ' data is read.
        Call ButtonReadHistory_Click(1, Nothing)
        ' Everything below runs only on FT_OK. On any other status the displayed fields keep their
        ' previous values.
        res = Command_READ_HART_CHANNEL_PROCESS(dserial, MY_HART_PROCESS_DATA, 1)


        If res = FT_ERRORS.FT_OK Then
            ' A zero at index 16 means live values are shown. Any other value clears the fields
            ' and shows "Loop Off" in SensorA.
            If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0 Then
                clear_process_data()
                ' hart_int(5) sets the number of decimals: 0 gives two, 15 gives three or one
                ' depending on range, and every other value gives one. For example, 12.3456 shows
                ' as "12.35" under case 0 and as "12.3" under case 1.
                Select Case hart_int(5)
                    Case 0
                        ProfileIn.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.00") + " " + profile_input_Units
                        SensorA.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.00") + " " + profile_input_Units
                        SensorB.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.00") + " " + profile_input_Units
                        ' Data_1 and Data_2 hold the same values as text with no units, for use
                        ' outside the labels.
                        Data_1 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.00")
                        PV_value.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.00") + " " + PV_units
                        Data_2 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.00")
                    Case 1
                        ProfileIn.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") + " " + profile_input_Units
                        SensorA.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") + " " + profile_input_Units
                        SensorB.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") + " " + profile_input_Units
                        Data_1 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                        PV_value.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") + " " + PV_units
                        Data_2 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                    Case 15
                        ' The SensorA reading, rounded to three decimals, is compared with the
                        ' range -200 up to but not including 200. This one test also sets the
                        ' precision of ProfileIn and PV, so 150.1234 shows as "150.123" while
                        ' 250.5 shows as "250.5".
                        If Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") >= -200 And Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") < 200 Then
                            ProfileIn.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") + " " + profile_input_Units
                            SensorA.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") + " " + profile_input_Units
                            Data_1 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.000")
                            PV_value.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.000") + " " + PV_units
                            Data_2 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.000")
                        Else
                            ProfileIn.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") + " " + profile_input_Units
                            SensorA.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") + " " + profile_input_Units
                            Data_1 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                            PV_value.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") + " " + PV_units
                            Data_2 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                        End If
                        ' SensorB gets its own range test, so its precision can differ from
                        ' SensorA's.
                        If Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") >= -200 And Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") < 200 Then
                            SensorB.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") + " " + profile_input_Units
                        Else
                            SensorB.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") + " " + profile_input_Units
                        End If

                    Case 23
                        ProfileIn.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") + " " + profile_input_Units
                        SensorA.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") + " " + profile_input_Units
                        SensorB.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") + " " + profile_input_Units
                        Data_1 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                        PV_value.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") + " " + PV_units
                        Data_2 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")

                    Case Else
                        ProfileIn.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") + " " + profile_input_Units
                        SensorA.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") + " " + profile_input_Units
                        SensorB.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") + " " + profile_input_Units
                        Data_1 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                        PV_value.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") + " " + PV_units
                        Data_2 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")

                End Select
                ' Percent and mA always use three decimals and ambient always uses one, whatever
                ' the case above chose.
                Percent_out_value.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "###0.000") + " %"
                Data_3 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "####0.000")
                mA_value.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "###0.000") + " mA"
                Data_4 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "####0.000")
                ambient_value.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "###0.0") + " °C"
                Data_5 = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "####0.0")
                ' Data_6 to Data_8 are blanked on every good read.
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                ' Raw values are shown with three decimals and no units.
                lbl_raw_ohms.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(10), "####0.000")
                lbl_raw_sw.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(11), "####0.000")
                lbl_raw_mV.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(12), "####0.000")
                lbl_raw_TC_mV.Text = Format$(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(13), "####0.000")

                ' A value above 0.1 at index 19 shows the multidrop message. Otherwise the message
                ' is cleared, so it never lingers from an earlier read.
                If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19) > 0.1 Then
                    lblLoopOff.Text = "Multidrop mode. Loop not enabled."
                Else
                    lblLoopOff.Text = ""
                End If
            Else
                clear_process_data()
                SensorA.Text = "Loop Off"
            End If
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
ErrorHandler:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks for confirmation, runs two read handlers, offers a save dialog in a default folder, and
    ''' writes cal_hex_buffer to the chosen path. Cancelling either prompt exits without writing.
    ''' </summary>
    Private Sub SaveCal_Click(sender As Object, e As EventArgs) Handles SaveCal.Click
        Dim res As Integer
        Dim prompt As String
        Dim cal_directory As String
        Dim my_folder As New specialfolder
        Dim desktop As String
        On Error GoTo ErrorHandler

        Me.Cursor = Cursors.WaitCursor

        prompt = "Save Transducer Calibration to file?"
        res = MsgBox(prompt, vbQuestion Or vbYesNo)

        If res = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            ' Both read handlers run before the dialog, and the write below uses cal_hex_buffer as
            ' it stands once they return.
            ToolStripButtonRead_Click(1, Nothing)
            cmdReadCal_Click(1, Nothing)
            ' The wait cursor is set again after the called handlers return.
            Me.Cursor = Cursors.WaitCursor

            desktop = my_folder.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            ' The second part contains a backslash, so the path has two levels: a folder named
            ' from model and supplier, and inside it a folder whose name is a space followed by
            ' Calibration.
            cal_directory = Path.Combine(desktop, VALNOTRA210X_MODEL + " " + Supplier_Name + "\ Calibration")


            ' CreateDirectory builds any missing level of the path, so both folders appear on the
            ' first save.
            If (Not System.IO.Directory.Exists(cal_directory)) Then
                System.IO.Directory.CreateDirectory(cal_directory)
            End If

            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            ' The default file name is the serial number followed by " Calibration.hex".
            Welcome.SaveFileDialog.FileName = Path.Combine(cal_directory, Serial_Number & " Calibration.hex")
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = cal_directory
            If (Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then


                ' Both globals receive the same chosen path.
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
        ' WriteAllBytes replaces any existing file at that path with the buffer's bytes unchanged.
        File.WriteAllBytes(my_filename, cal_hex_buffer)
        Me.Cursor = Cursors.Default
        Exit Sub

' Any error in the save path ends here. The remaining steps, including the file write, are
' skipped and the error is reported.
ErrorHandler:
        ' loading is cleared on any error in the save path.
        loading = False
        Me.Cursor = Cursors.Default
        MessageBox.Show("Save did not work")

    End Sub


    ''' <summary>
    ''' Reads a .hex file chosen by the user into cal_hex_buffer and unpacks it as 4-byte floats.
    ''' Bytes 0 to 31 give eight out_cal entries and bytes 32 to 95 give sixteen in_cal entries.
    ''' Selected entries are then shown and the calibration is written to the device.
    ''' </summary>
    Private Sub LoadCal_Click(sender As Object, e As EventArgs) Handles LoadCal.Click

        Dim i As Integer
        Dim res As Integer
        Dim prompt As String
        Dim cal_directory As String
        Dim my_folder As New specialfolder
        Dim desktop As String
        On Error GoTo ErrorHandler
        Me.Cursor = Cursors.WaitCursor
        prompt = "Load Transducer Calibration from file?"
        res = MsgBox(prompt, vbQuestion Or vbYesNo)
        If res = vbYes Then
            desktop = my_folder.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            cal_directory = Path.Combine(desktop, VALNOTRA210X_MODEL + " " + Supplier_Name + "\ Calibration")

            ' A missing folder only produces a warning, and the dialog still opens so the user can
            ' browse elsewhere.
            If (Not System.IO.Directory.Exists(cal_directory)) Then

                Call MessageBox.Show("Normal file path does not exist, please search for your calibration data")
            End If

            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.FileName = Path.Combine(cal_directory, Serial_Number & " Calibration.hex")
            Welcome.LoadFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If (Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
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
        ' The file's bytes replace cal_hex_buffer entirely.
        cal_hex_buffer = File.ReadAllBytes(my_filename)

        For i = 0 To 7 Step 1
            ' Offsets are i*4, that is 0, 4, …, 28, for out_cal(0) to out_cal(7).
            HART_CAL.out_cal(i) = TransferByteArray2Float(i * 4, cal_hex_buffer)
        Next

        For i = 0 To 15 Step 1
            ' Offsets start after the 32 out_cal bytes. For example, in_cal(3) is read from offset
            ' 3*4+32 = 44, and in_cal(15) from 92.
            HART_CAL.in_cal(i) = TransferByteArray2Float(i * 4 + 32, cal_hex_buffer)
        Next

        ' Only in_cal(0) to in_cal(9) and out_cal(0) and out_cal(1) are shown. The remaining
        ' entries are loaded but not displayed.
        textCal50R.Text = Format$(HART_CAL.in_cal(0), "###0.000")
        textCal500R.Text = Format$(HART_CAL.in_cal(1), "###0.000")
        textCal2000R.Text = Format$(HART_CAL.in_cal(2), "###0.000")
        textCal10000R.Text = Format$(HART_CAL.in_cal(3), "###0.000")
        txtCal0m_A.Text = Format$(HART_CAL.in_cal(4), "##0.000")
        textCal200mV_A.Text = Format$(HART_CAL.in_cal(5), "###0.000")
        TxtCal1000mV_A.Text = Format$(HART_CAL.in_cal(6), "##0.000")
        txtcal_0mV_B.Text = Format$(HART_CAL.in_cal(7), "##0.000")
        txtCal_200mV_B.Text = Format$(HART_CAL.in_cal(8), "###0.000")
        TxtCal1000mV_B.Text = Format$(HART_CAL.in_cal(9), "##0.000")
        TxtCalData_0_5mA_1.Text = Format$(HART_CAL.out_cal(0), "###0.000")
        TxtCalData_19_5mA_1.Text = Format$(HART_CAL.out_cal(1), "##0.000")

        ' out_cal(4) rounded to "1.000" selects VALNOTRA210X and "2.000" selects VALNOTRA310X. Any other
        ' value leaves both radio buttons as they were.
        If Format$(HART_CAL.out_cal(4), "##0.000") = 1.0 Then
            RadVALNOTRA210X.Checked = True
            RadVALNOTRA310X.Checked = False
        ElseIf Format$(HART_CAL.out_cal(4), "##0.000") = 2.0 Then
            RadVALNOTRA210X.Checked = False
            RadVALNOTRA310X.Checked = True
        End If

        ' The write runs after the arrays are filled and the radio buttons are set.
        res = Command_WRITE_HART_CAL_DATA(dserial, 1, 6272)

        Me.Cursor = Cursors.Default
        Exit Sub

' Any failure from the dialog onward lands here. Array entries filled before the failure keep
' their new values, and the device write is skipped.
ErrorHandler:
        MessageBox.Show("Save did not work")
        Me.Cursor = Cursors.Default

    End Sub

End Class
