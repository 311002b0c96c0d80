' Reads live HART process values from the device into labels on this form, and saves or restores a
' transducer calibration block as a raw .hex file. A live read first calls
' ButtonReadHistory_Click. Command_READ_HART_CHANNEL_PROCESS then fills MY_HART_PROCESS_DATA,
' whose numbered slots are formatted into labels and the Data_1 to Data_5 strings. Saving calls
' ToolStripButtonRead_Click and cmdReadCal_Click, then writes whatever cal_hex_buffer holds to a
' file the user picks. Loading reads a file into cal_hex_buffer, unpacks it into HART_CAL, shows
' part of it and sends it to the device. Both file handlers leave the chosen path in my_filename
' and config_apppath.
Partial Public Class VALNOTRA315
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Timer1 is stopped for the whole read and re-enabled on both the normal and the error exit,
    ''' so it is left running after every pass, even if it was off beforehand.
    ''' </summary>
    Private Sub ReadLiveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadLiveData.Click
        ' Clearing ActiveControl takes focus away from whichever control had it.
        Me.ActiveControl = Nothing
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Any runtime error, and any non-OK status from the process read, jumps to errhand. That
        ' path only restores the timer and cursor, so the labels keep their previous values and no
        ' message is shown.
        On Error GoTo errhand
        ButtonReadHistory_Click(1, Nothing)
        Dim ftStatus As FT_ERRORS

        ' Fills MY_HART_PROCESS_DATA over dserial, and its status decides whether the display is
        ' updated.
        ftStatus = Command_READ_HART_CHANNEL_PROCESS(dserial, MY_HART_PROCESS_DATA, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            GoTo errhand
        End If
        ' A zero in slot 16 means values are shown. Any other value clears the display and puts
        ' "Loop Off" in SensorA.
        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0 Then
            clear_process_data()
            ' hart_int(5) chooses the decimals for ProfileIn, SensorA, SensorB and PV: 0 gives two
            ' decimals and 1 gives one. 15 gives three decimals when in range, and 23 or any other
            ' value gives one. For example, 12.3456 shows as "12.35" when it is 0 and as "12.3"
            ' when it is 1.
            If hart_int(5) = 0 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.00") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.00") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.00") & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.00")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.00") & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.00")
            Else
                If hart_int(5) = 1 Then
                    ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                    SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                    SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                    Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                    PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                    Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                Else
                    If hart_int(5) = 15 Then
                        ' The formatted string is compared with a number, so VB converts it back
                        ' to a Double. The test accepts values from -200 up to, but not including,
                        ' 200. The decimals for ProfileIn and PV follow sensor A's range, not
                        ' their own. For example, sensor A at 150.1234 gives "150.123", while
                        ' 250.5 drops ProfileIn and PV to one decimal as well.
                        If (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") >= -200 And Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") < 200) Then
                            ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000") & " " & profile_input_Units
                            SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") & " " & profile_input_Units
                            Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.000")
                            PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.000") & " " & PV_units
                            Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.000")
                        Else
                            ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                            SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                            Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                            PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                            Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                        End If
                        ' Sensor B's range is tested on its own and sets only SensorB's decimals.
                        ' This lets the two sensors show different precision.
                        If (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") >= -200 And Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") < 200) Then
                            SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") & " " & profile_input_Units
                        Else
                            SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                        End If
                    Else
                        ' The 23 branch formats exactly like the default branch below it, with one
                        ' decimal throughout.
                        If hart_int(5) = 23 Then
                            ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                            SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                            SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                            Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                            PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                            Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                        Else
                            ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                            SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                            SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                            Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                            PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                            Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                        End If
                    End If
                End If
            End If
            ' These slots are formatted the same way whatever hart_int(5) is: percent and mA to
            ' three decimals, and ambient to one decimal in °C. The Data_ strings carry the same
            ' values without units, and Data_6 to Data_8 are blanked on each successful read.
            Percent_out_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "###0.000") & " %"
            Data_3 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "####0.000")
            mA_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "###0.000") & " mA"
            Data_4 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "####0.000")
            ambient_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "###0.0") & " °C"
            Data_5 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "####0.0")
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
            ' Raw readings from slots 10 to 13 are shown to three decimals with no unit text.
            lbl_raw_ohms.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(10), "####0.000")
            lbl_raw_sw.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(11), "####0.000")
            lbl_raw_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(12), "####0.000")
            lbl_raw_TC_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(13), "####0.000")
            ' A value above 0.1 in slot 19 shows the multidrop notice. Otherwise the notice is
            ' cleared, so a stale message does not survive a later read.
            If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19) > 0.1 Then
                lblLoopOff.Text = "Multidrop mode. Loop not enabled"

            Else
                lblLoopOff.Text = ""

            End If
        Else
            clear_process_data()
            SensorA.Text = "Loop Off"
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
errhand:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub


    ''' <summary>
    ''' Asks for confirmation and refreshes calibration from the device. It then lets the user pick
    ''' a .hex path and writes cal_hex_buffer there byte for byte.
    ''' </summary>
    Private Sub SaveCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCal.Click

        Dim test_string As String
        Dim fso As specialfolder = New specialfolder

        On Error GoTo error1
        Me.Cursor = Cursors.WaitCursor
        test_string = "Save Transducer Calibration to file?"

        If MsgBox(test_string, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor

            ' Both handlers run before the file dialog, so the buffer written reflects whatever
            ' these calls leave behind.
            ToolStripButtonRead_Click(1, Nothing)
            cmdReadCal_Click(1, Nothing)


            Me.Cursor = Cursors.WaitCursor

            Dim file_path As String
            Dim desktop_path As String = fso.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)

            ' The string passed to Path.Combine contains a backslash, so two nested folders are
            ' made under the desktop: "<model> <supplier>" and, inside it, " Calibration" with a
            ' leading space. CreateDirectory builds both levels if they are missing.
            file_path = IO.Path.Combine(desktop_path, VALNOTRA315_MODEL & " " & Supplier_Name & "\" & " Calibration")
            If Not System.IO.Directory.Exists(file_path) Then
                System.IO.Directory.CreateDirectory(file_path)
            End If


            Welcome.SaveFileDialog.Title = "Save File"
            ' Both filter entries are identical. FilterIndex is 1-based, so 2 selects the second
            ' entry.
            Welcome.SaveFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            ' The suggested name is "<Serial_Number> Calibration.hex" inside that folder.
            Welcome.SaveFileDialog.FileName = IO.Path.Combine(file_path, Serial_Number & " Calibration" & ".hex")

            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = file_path

            ' Cancelling shows a notice and leaves without writing. OK stores the path in both
            ' shared fields.
            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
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

        ' Writes the whole buffer in one call and replaces any existing file. A failure here is
        ' caught by error1.
        IO.File.WriteAllBytes(my_filename, cal_hex_buffer)

        Me.Cursor = Cursors.Default
        Exit Sub
error1:
        ' loading is reset here, but only on this error path.
        loading = False
        Me.Cursor = Cursors.Default
        ' An error ends the save here, and the user is told that the file was not saved.
        MessageBox.Show("Save did not work: " & Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Asks for confirmation and reads the chosen .hex file into cal_hex_buffer. It unpacks 24
    ''' floats into HART_CAL, shows twelve of them and writes the calibration to the device.
    ''' </summary>
    Private Sub LoadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadCal.Click

        Dim test_string As String
        Dim fso As specialfolder = New specialfolder

        On Error GoTo error1
        Me.Cursor = Cursors.WaitCursor
        test_string = "Load Transducer Calibration from file?"

        If MsgBox(test_string, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Dim file_path As String
            Dim desktop_path As String = fso.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)

            file_path = IO.Path.Combine(desktop_path, VALNOTRA315_MODEL & " " & Supplier_Name & "\" & " Calibration")
            ' A missing default folder only triggers a warning, and the dialog still opens so the
            ' user can browse elsewhere.
            If Not System.IO.Directory.Exists(file_path) Then
                MessageBox.Show("Normal file path does not exist, please search for your calibration data")
            End If

            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' Unlike saving, no InitialDirectory is set, so the folder shown comes from this
            ' suggested full path.
            Welcome.LoadFileDialog.FileName = IO.Path.Combine(file_path, Serial_Number & " Calibration" & ".hex")
            Welcome.LoadFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"

            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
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

        ' The whole file is read at once and replaces the contents of cal_hex_buffer.
        cal_hex_buffer = IO.File.ReadAllBytes(my_filename)

        Dim index As Integer

        ' File layout: bytes 0 to 31 hold eight 4-byte floats for out_cal, and bytes 32 to 95 hold
        ' sixteen for in_cal. For example, in_cal(3) is read from offset 3*4+32 = 44, so a full
        ' read uses the first 96 bytes.
        For index = 0 To 7
            HART_CAL.out_cal(index) = TransferByteArray2Float(index * 4, cal_hex_buffer)

        Next
        For index = 0 To 15
            HART_CAL.in_cal(index) = TransferByteArray2Float(index * 4 + 32, cal_hex_buffer)

        Next

        ' Only in_cal(0) to in_cal(9) and out_cal(0) to out_cal(1) are displayed. The other loaded
        ' values are stored in HART_CAL but not shown.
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

        ' Sends the loaded calibration to the device with address argument &H1880. This happens
        ' after the text boxes are updated, so they show the file's values even if sending fails.
        Command_WRITE_HART_CAL_DATA(dserial, 1, &H1880)

        Me.Cursor = Cursors.Default
        Exit Sub

' Any runtime error during the load, including reading the file, ends here with this message and
' restores the cursor.
error1:
        MessageBox.Show("Save did not work")
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

End Class
