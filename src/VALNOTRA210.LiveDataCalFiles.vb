' Handles three operator actions on the VALNOTRA210 form: reading live process values from the
' transmitter, saving calibration bytes to a file, and loading calibration bytes from a file. Live
' reading pauses Timer1 and shows a wait cursor, refreshes history, then reads the process channel
' over dserial and fills the labels and the Data_1 to Data_8 strings. Saving and loading share
' cal_hex_buffer, my_filename and config_apppath with the rest of the class. Both start in a
' calibration folder on the Desktop, named from VALNOTRA210_MODEL and Supplier_Name, and offer a
' default file name built from Serial_Number. A load decodes the buffer into HART_CAL, shows the
' values and sends them back to the device.
Imports System.Threading
Imports System.IO
Imports DotNetUpdater

Partial Public Class VALNOTRA210
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled from HART_CAL.in_cal(0) with three decimals when a calibration file is loaded.
    ''' </summary>
    Public WithEvents textCal50R As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Each exit path re-enables Timer1 and restores the cursor, whether the read succeeds or
    ''' fails. The number of decimals shown depends on the input type in hart_int(5).
    ''' </summary>
    Private Sub ReadLiveData_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) Handles ReadLiveData.Click

        Me.ActiveControl = Nothing ' remove focus from button to prevent accidental activation
        ' Timer1 stays off for the whole read so that timer work does not run during it.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Any runtime error from here on, including one inside the called handlers, jumps to
        ' error123, so Timer1 is always turned back on.
        On Error GoTo error123

        ' The history handler runs first, within the same error scope. A failure there skips the
        ' process read entirely.
        ButtonReadHistory_Click(1, Nothing)

        Dim rc As FT_ERRORS

        ' Fills MY_HART_PROCESS_DATA for channel 1. Any result other than FT_OK leaves the display
        ' as it was and goes to the restore path.
        rc = Command_READ_HART_CHANNEL_PROCESS(dserial, MY_HART_PROCESS_DATA, 1)

        If rc <> FT_ERRORS.FT_OK Then
            GoTo error123
        End If


        ' A zero in element 16 means process values are present. Any other value clears the
        ' display and shows "Loop Off" instead.
        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0 Then

            clear_process_data()

            ' Levels
            If hart_int(5) = 0 Then
                ' Input type 0 shows two decimals. Data_1 and Data_2 keep the same numbers as the
                ' labels, without units.
                ProfileIn.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.00")) & " " & profile_input_Units
                SensorA.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.00")) & " " & profile_input_Units
                SensorB.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.00")) & " " & profile_input_Units
                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.00")
                PV_value.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.00")) & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.00")
            Else
                ' mm
                If hart_int(5) = 1 Then
                    ' Input type 1 shows one decimal for every level value.
                    ProfileIn.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0")) & " " & profile_input_Units
                    SensorA.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0")) & " " & profile_input_Units
                    SensorB.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0")) & " " & profile_input_Units
                    Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                    PV_value.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0")) & " " & PV_units
                    Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                Else
                    ' PT 100
                    If hart_int(5) = 15 Then

                        ' The formatted string is converted back to a number for the range test.
                        ' For example, 150.12345 becomes "150.123" and passes, so three decimals
                        ' are shown. A value of 250 fails and falls back to one decimal.
                        If (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000")) >= -200.0 And (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000")) < 200.0 Then

                            ProfileIn.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.000")) & " " & profile_input_Units
                            SensorA.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000")) & " " & profile_input_Units
                            Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.000")
                            PV_value.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.000")) & " " & PV_units
                            Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.000")


                        Else

                            ProfileIn.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0")) & " " & profile_input_Units
                            SensorA.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0")) & " " & profile_input_Units
                            Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                            PV_value.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0")) & " " & PV_units
                            Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")

                        End If



                        ' Sensor B gets its own range test, so A and B can show different
                        ' precision. For example, A at 20.5 shows "20.500" while B at 300 shows
                        ' "300.0".
                        If (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000")) >= -200.0 And (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000")) < 200.0 Then

                            SensorB.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000")) & " " & profile_input_Units

                        Else
                            SensorB.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0")) & " " & profile_input_Units

                        End If


                    Else

                        If hart_int(5) = 15 Then
                            'TC
                            ProfileIn.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0")) & " " & profile_input_Units
                            SensorA.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0")) & " " & profile_input_Units
                            SensorB.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0")) & " " & profile_input_Units
                            Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                            PV_value.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0")) & " " & PV_units
                            Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                        Else

                            If hart_int(5) = 23 Then
                                'Linear mV
                                ProfileIn.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0")) & " " & profile_input_Units
                                SensorA.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0")) & " " & profile_input_Units
                                SensorB.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0")) & " " & profile_input_Units
                                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                                PV_value.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0")) & " " & PV_units
                                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                            Else
                                ProfileIn.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0")) & " " & profile_input_Units
                                SensorA.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0")) & " " & profile_input_Units
                                SensorB.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0")) & " " & profile_input_Units
                                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                                PV_value.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0")) & " " & PV_units
                                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
                            End If


                        End If

                    End If

                End If

            End If
            ' Percent output, loop current and ambient temperature use fixed precision whatever
            ' the input type.
            Percent_out_value.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "###0.000")) & " %"
            Data_3 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "####0.000")
            mA_value.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "###0.000")) & " mA"
            Data_4 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "####0.000")
            ambient_value.Text = (Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "###0.0")) & " °C"
            Data_5 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "####0.0")


            ' not present on Valnotra100
            Data_6 = ""
            ' These three fields are emptied on every successful read, so earlier content never
            ' carries over.
            Data_7 = ""
            Data_8 = ""


            ' ******************************************************************* Noprint *
            lbl_raw_ohms.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(10), "####0.000")
            lbl_raw_sw.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(11), "####0.000")
            lbl_raw_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(12), "####0.000")
            lbl_raw_TC_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(13), "####0.000")


            ' ******************************************************************* Noprint *

            If (MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19)) > 0.1 Then

                lblLoopOff.Text = "Multidrop mode. Loop not enabled."


            Else
                ' Loop Enabled
                lblLoopOff.Text = ""
            End If


        Else


            clear_process_data()

            SensorA.Text = "Loop Off"
        End If

        ' Success path: restores the same state as error123 before leaving.
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

' Reached on a failed channel read or on any runtime error. It only restores the timer and cursor
' and shows no message.
error123:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub

    ''' <summary>
    ''' Writes cal_hex_buffer to a file chosen by the user, after confirmation. Declining either
    ''' prompt returns without writing.
    ''' </summary>
    Private Sub SaveCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCal.Click
        ' saev the config beffer to disk
        Dim txt As String
        ' Used only to find the Desktop folder location.
        Dim special As New specialfolder

        On Error GoTo error1

        Me.Cursor = Cursors.WaitCursor

        txt = "Save Transducer Calibration to file?"

        If (MsgBox _
            (txt, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes) Then

            Me.Cursor = Cursors.WaitCursor

            ' Both read handlers run before the target file is chosen. The bytes written later are
            ' whatever cal_hex_buffer holds after they return.
            ToolStripButtonRead_Click(1, Nothing)

            cmdReadCal_Click(1, Nothing)

            Me.Cursor = Cursors.WaitCursor

            Dim cal_directory As String

            ' ******* DESKTOP XP 2003 Windows 7 **************************************

            Dim folder As String = special.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)    ' gets Desktop Folder
            ' The folder is built under the Desktop from the model and supplier names, with a
            ' Calibration subfolder.
            cal_directory = Path.Combine(folder, VALNOTRA210_MODEL & " " & Supplier_Name & "\ Calibration")


            If Not Directory.Exists(cal_directory) Then
                ' CreateDirectory also creates any missing parent folders, so the dialog always
                ' starts in an existing folder.
                Directory.CreateDirectory(cal_directory)
            Else

            End If
            ' ********************************************************************


            ' ********************************************************************
            ' Use the standard dialogs for opening and saving files.
            ' ********************************************************************

            ' set some properties on the shared SaveFileDialog instance:
            Welcome.SaveFileDialog.Title = "Save File"
            ' Both filter entries are the same. FilterIndex 2 picks the second, because the index
            ' starts at 1.
            Welcome.SaveFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            ' The default name is the serial number followed by " Calibration.hex". The user can
            ' change it in the dialog.
            Welcome.SaveFileDialog.FileName = Path.Combine(cal_directory, Serial_Number & " " & "Calibration.hex")
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = cal_directory
            If (Welcome.SaveFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK) Then

                ' Both variables hold the chosen path. my_filename is the one used for the write
                ' below.
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName

            Else
                ' Cancelling the dialog is reported to the user, unlike answering No, which exits
                ' silently.
                MessageBox.Show("File save abandoned")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        Else
            'User selects NO and wants to bypass the save process
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' write to disk
        System.IO.File.WriteAllBytes(my_filename, cal_hex_buffer)  ' write the buffer to disk

        Me.Cursor = Cursors.Default

        Exit Sub

' An error ends the save here. A message is shown, and loading is cleared.
error1:

        MessageBox.Show("Save did not work: " & Err.Description)
        ' loading is set to False only on this error path.
        loading = False
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Reads a calibration file into cal_hex_buffer and decodes it into HART_CAL. It then shows the
    ''' values and writes them to the device. Declining the prompt or cancelling the dialog exits
    ''' with no change.
    ''' </summary>
    Private Sub LoadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadCal.Click
        ' load a Calibration file from this PC's disk into the Caliibration data 
        ' buffer
        ' Then update the disply
        Dim txt As String
        Dim special As New specialfolder
        Dim i As Integer

        On Error GoTo error1

        Me.Cursor = Cursors.WaitCursor

        txt = "Load Transducer Calibration from file?"

        If (MsgBox _
        (txt, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes) Then

            Dim folder As String = special.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)    ' gets Desktop Folder
            Dim cal_directory As String

            cal_directory = Path.Combine(folder, VALNOTRA210_MODEL & " " & Supplier_Name & "\ Calibration")
            If Not Directory.Exists(cal_directory) Then

                ' A missing folder only produces a warning. The dialog still opens, so the user
                ' can browse for the file elsewhere.
                MessageBox.Show("Normal file path does not exist, please search for your calibration data")

            Else

            End If

            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' The default file name matches the one proposed by SaveCal_Click, so a file saved
            ' there is offered here.
            Welcome.LoadFileDialog.FileName = Path.Combine(cal_directory, Serial_Number & " " & "Calibration.hex")
            Welcome.LoadFileDialog.Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If (Welcome.LoadFileDialog.ShowDialog = System.Windows.Forms.DialogResult.OK) Then

                ' Both variables hold the chosen path. my_filename is the one read below.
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

        ' read file into cal_hex_buffer
        '
        cal_hex_buffer = System.IO.File.ReadAllBytes(my_filename)

        ' Eight 4-byte values at offsets 0 to 28 become out_cal(0) to out_cal(7). For example, i =
        ' 5 reads from offset 20.
        For i = 0 To 7
            HART_CAL.out_cal(i) = TransferByteArray2Float(i * 4, cal_hex_buffer)
        Next

        For i = 0 To 15
            ' Sixteen 4-byte values follow at offsets 32 to 92 and become in_cal(0) to in_cal(15).
            ' For example, i = 3 reads from offset 44. A file shorter than 96 bytes raises an
            ' error and ends the load at error1.
            HART_CAL.in_cal(i) = TransferByteArray2Float(i * 4 + 32, cal_hex_buffer)
        Next

        ' Now replacte the default factory cal with user cals from loadd
        ' would do a fact coy in  a live ValnoTra

        textCal50R.Text = Format(HART_CAL.in_cal(0), "###0.000")
        ' Only in_cal(0) to in_cal(9) and out_cal(0) to out_cal(1) are shown. The rest are kept in
        ' HART_CAL but not displayed.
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

        ' The device write happens only after the text boxes are filled. Its return value is not
        ' checked here.
        Command_WRITE_HART_CAL_DATA(dserial, 1, &H1880)

        Me.Cursor = Cursors.Default
        Exit Sub

' Any runtime error during the load, such as a file read failure or a decode error, lands here. It
' shows a message and restores the cursor.
error1:
        MessageBox.Show("Save did not work")
        Me.Cursor = Cursors.Default


    End Sub


End Class
