' Reads live process values from the HART connection into the form, and moves transducer
' calibration bytes between the device-side buffer and a .hex file. ReadLiveData_Click pauses
' Timer1, reads process data, then formats it into text boxes and the Data_ strings, with
' precision chosen by hart_int(5). SaveCal_Click first runs the read handlers, then writes
' cal_hex_buffer to the chosen file. LoadCal_Click reads a file into cal_hex_buffer, decodes it
' into HART_CAL, shows the values and then calls the calibration write command. Both file handlers
' propose the same desktop folder and serial-number file name, and both set my_filename and
' config_apppath to the chosen path.
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblLoopOff As System.Windows.Forms.Label
    Friend WithEvents mA_value As System.Windows.Forms.TextBox
    Friend WithEvents Percent_out_value As System.Windows.Forms.TextBox
    Friend WithEvents PV_value As System.Windows.Forms.TextBox
    Friend WithEvents ambient_value As System.Windows.Forms.TextBox
    Friend WithEvents ProfileIn As System.Windows.Forms.TextBox
    Friend WithEvents lbl_raw_TC_mV As System.Windows.Forms.TextBox
    Friend WithEvents lbl_raw_sw As System.Windows.Forms.TextBox
    Friend WithEvents lbl_raw_ohms As System.Windows.Forms.TextBox
    Friend WithEvents lbl_raw_mV As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCal1000mV_B As System.Windows.Forms.TextBox
    Friend WithEvents TxtCal1000mV_A As System.Windows.Forms.TextBox
    Friend WithEvents txtCal_200mV_B As System.Windows.Forms.TextBox
    Friend WithEvents txtcal_0mV_B As System.Windows.Forms.TextBox
    Friend WithEvents txtCal0m_A As System.Windows.Forms.TextBox
    Friend WithEvents textCal200mV_A As System.Windows.Forms.TextBox
    Friend WithEvents textCal10000R As System.Windows.Forms.TextBox
    Friend WithEvents textCal2000R As System.Windows.Forms.TextBox
    Friend WithEvents textCal500R As System.Windows.Forms.TextBox
    Public WithEvents textCal50R As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Unit-free copies of the displayed values, refreshed on each successful read; Data_6 to
    ''' Data_8 are blanked every time.
    ''' </summary>
    Dim Data_1 As String
    Dim Data_2 As String
    Dim Data_3 As String
    Dim Data_4 As String
    Dim Data_5 As String
    Dim Data_6 As String
    Dim Data_7 As String
    Dim Data_8 As String

    '*****************************************************************************
    Private Sub ReadLiveData_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ReadLiveData.Click
        ' Clearing ActiveControl takes focus off whichever control held it before the read starts.
        Me.ActiveControl = Nothing
        ' Timer1 stays off for the whole read, and both exit paths below turn it back on, so a
        ' failure never leaves it stopped.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Any runtime error after this point jumps to err_proc, which restores the timer and
        ' cursor without showing a message.
        On Error GoTo err_proc

        ' The history-read handler runs first with sender 1; nothing it returns is used here.
        ButtonReadHistory_Click(1, Nothing)

        Dim fts As FT_ERRORS
        ' A status other than FT_OK skips to err_proc before clear_process_data runs, so the
        ' values from the previous read stay on screen.
        fts = Command_READ_HART_CHANNEL_PROCESS(dserial, MY_HART_PROCESS_DATA, 1)
        If fts <> Globals.FT_ERRORS.FT_OK Then GoTo err_proc

        ' Element 16 equal to zero means the values are shown; any other value clears the display
        ' and puts "Loop Off" in SensorA.
        If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(16) = 0 Then

            clear_process_data()
            ' hart_int(5) picks the decimal places for ProfileIn, SensorA, SensorB and PV: 0 gives
            ' two decimals (12.3 shows as "12.30"), 1 gives one, 15 gives three or one depending
            ' on magnitude, and 23 or any other value gives one.
            If hart_int(5) = 0 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.00") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.00") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.00") & " " & profile_input_Units

                ' The extra leading # in the Data_ format does not pad, so Data_1 holds the same
                ' digits as the text box without the units.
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
            ElseIf hart_int(5) = 15 Then
                ' The formatted string is compared with numbers, so VB converts it back to Double
                ' first. Sensor A from -200 inclusive up to 200 exclusive gets three decimals, for
                ' example 150.1234 gives "150.123", while 250.5 falls to the Else and gives
                ' "250.5". This test on Sensor A also sets the precision of ProfileIn and PV.
                If Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") >= -200 And Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.000") < 200 Then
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

                ' Sensor B is tested on its own value, so the two sensors can show different
                ' precision in the same read.
                If Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") >= -200 And Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") < 200 Then
                    SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.000") & " " & profile_input_Units
                Else
                    SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units
                End If

            ElseIf hart_int(5) = 15 Then
                ProfileIn.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "###0.0") & " " & profile_input_Units
                SensorA.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(14), "###0.0") & " " & profile_input_Units
                SensorB.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(15), "###0.0") & " " & profile_input_Units

                Data_1 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(1), "####0.0")
                PV_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "###0.0") & " " & PV_units
                Data_2 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(2), "####0.0")
            ElseIf hart_int(5) = 23 Then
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

            ' Percent output and mA always use three decimals and ambient one decimal with °C,
            ' whatever hart_int(5) is.
            Percent_out_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "###0.000") & " " & "%"
            Data_3 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(3), "####0.000")
            mA_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "###0.000") & " " & "mA"
            Data_4 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(4), "####0.000")
            ambient_value.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "###0.0") & " " & "°C"
            Data_5 = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(5), "####0.0")
            ' Blanking these on each successful read keeps values from an earlier read out of
            ' Data_6 to Data_8.
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

            ' Raw readings are shown with three decimals and no units.
            lbl_raw_ohms.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(10), "####0.000")
            lbl_raw_sw.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(11), "####0.000")
            lbl_raw_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(12), "####0.000")
            lbl_raw_TC_mV.Text = Format(MY_HART_PROCESS_DATA.HART_PROCESS_DATA(13), "####0.000")
            ' Element 19 above 0.1 shows the multidrop notice; otherwise the label is cleared so
            ' an earlier notice does not stay.
            If MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19) > 0.1 Then
                lblLoopOff.Text = "Multidrop mode. Loop not enabled."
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
' Failed reads and runtime errors end here silently, with the timer re-enabled and the cursor
' restored.
err_proc:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    '****************************************************
    Private Sub SaveCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCal.Click


        ' specialfolder resolves the desktop path that the default calibration folder is built on.
        Dim specialfolder As New specialfolder

        Dim strMsg As String


        On Error GoTo err_proc

        Me.Cursor = Cursors.WaitCursor
        strMsg = "Save Transducer Calibration to file?"
        ' Answering No returns without reading the device or writing any file.
        If (MsgBox(strMsg, MsgBoxStyle.Question Or _
                   MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
            Me.Cursor = Cursors.WaitCursor
            ' Both handlers run before a file is chosen, so the bytes written at the end are
            ' whatever cal_hex_buffer holds after them.
            ToolStripButtonRead_Click(1, Nothing)
            cmdReadCal_Click(1, Nothing)                        'READ BACK EXISTING CAL DATA
            ' The wait cursor is set again in case the called handlers changed it.
            Me.Cursor = Cursors.WaitCursor

            Dim mydocument As String
            Dim profiles_folder As String

            mydocument = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)

            ' The default folder on the desktop is named from the model and supplier, and it is
            ' created if missing so the dialog can open in it.
            profiles_folder = System.IO.Path.Combine(mydocument, VALNOTRA1615_MODEL & " " & Supplier_Name & "\ Calibration")
            If Not System.IO.Directory.Exists(profiles_folder) Then
                System.IO.Directory.CreateDirectory(profiles_folder)
            End If

            With SysaRex.Welcome.SaveFileDialog
                .Title = "Save File"
                .Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
                ' The proposed name is the serial number plus " Calibration.hex". LoadCal_Click
                ' proposes the same name, so a saved file is offered again on load.
                .FileName = System.IO.Path.Combine(profiles_folder, Serial_Number & " Calibration.hex")
                .FilterIndex = 2
                .RestoreDirectory = True
                .InitialDirectory = profiles_folder
            End With

            ' The chosen path goes into both my_filename and config_apppath; cancelling shows
            ' "File save abandoned" and writes nothing.
            If SysaRex.Welcome.SaveFileDialog.ShowDialog() = DialogResult.OK Then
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

        ' WriteAllBytes replaces any existing file with the whole buffer as it stands.
        File.WriteAllBytes(my_filename, cal_hex_buffer)

        Me.Cursor = Cursors.Default
        Exit Sub
err_proc:
        ' Any error stops the routine here and the user is told the calibration was not saved.
        loading = False
        Me.Cursor = Cursors.Default
        MessageBox.Show("Calibration was not saved: " & Err.Description)
        Exit Sub
    End Sub

    '******************************************************************
    Private Sub LoadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadCal.Click

        ' Loop index for decoding the float blocks from the file buffer.
        Dim file_ptr As Integer
        Dim strMsg As String
        Dim specialfolder As New specialfolder
        On Error GoTo err_proc

        Me.Cursor = Cursors.WaitCursor

        strMsg = "Load Transducer Calibration from file?"

        If (MsgBox(strMsg, MsgBoxStyle.Question Or _
                   MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then

            Dim mydocument As String
            Dim profiles_folder As String
            mydocument = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)

            profiles_folder = System.IO.Path.Combine(mydocument, VALNOTRA1615_MODEL & " " & Supplier_Name & "\ Calibration")
            ' A missing folder only produces a warning, and the dialog still opens so the user can
            ' browse elsewhere.
            If Not System.IO.Directory.Exists(profiles_folder) Then
                MessageBox.Show("Normal file path does not exist, please search for your calibration data")
            End If

            With SysaRex.Welcome.LoadFileDialog
                .Title = "Open Existing File"
                ' The proposed file name carries the full folder path, which is where the dialog
                ' starts because no InitialDirectory is set here.
                .FileName = System.IO.Path.Combine(profiles_folder, Serial_Number & " Calibration.hex")
                .Filter = "All files (*.hex)|*.hex|All files (*.hex)|*.hex"
                .FilterIndex = 2
                .RestoreDirectory = True
            End With

            ' Cancelling the dialog returns quietly, leaving cal_hex_buffer and HART_CAL
            ' unchanged.
            If SysaRex.Welcome.LoadFileDialog.ShowDialog() = DialogResult.OK Then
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

        'READ IN THE DATA
        cal_hex_buffer = File.ReadAllBytes(my_filename)
        ' The buffer holds 4-byte floats: bytes 0 to 31 hold the eight out_cal values and bytes 32
        ' to 95 hold the sixteen in_cal values, so in_cal(2) is read from offset 2*4+32 = 40.
        For file_ptr = 0 To 7
            HART_CAL.out_cal(file_ptr) = TransferByteArray2Float(file_ptr * 4, cal_hex_buffer)
        Next
        For file_ptr = 0 To 15
            HART_CAL.in_cal(file_ptr) = TransferByteArray2Float((file_ptr * 4) + 32, cal_hex_buffer)
        Next
        ' Only in_cal 0 to 9 and out_cal 0 and 1 are shown; the other decoded values sit in
        ' HART_CAL without being displayed.
        textCal50R.Text = Format(HART_CAL.in_cal(0), "###0.000")
        textCal500R.Text = Format(HART_CAL.in_cal(1), "###0.000")
        textCal2000R.Text = Format(HART_CAL.in_cal(2), "###0.000")
        textCal10000R.Text = Format(HART_CAL.in_cal(3), "###0.000")
        ' "##0.000" and "###0.000" give the same digits because # does not pad.
        txtCal0m_A.Text = Format(HART_CAL.in_cal(4), "##0.000")
        textCal200mV_A.Text = Format(HART_CAL.in_cal(5), "###0.000")
        TxtCal1000mV_A.Text = Format(HART_CAL.in_cal(6), "##0.000")
        txtcal_0mV_B.Text = Format(HART_CAL.in_cal(7), "##0.000")
        txtCal_200mV_B.Text = Format(HART_CAL.in_cal(8), "###0.000")
        TxtCal1000mV_B.Text = Format(HART_CAL.in_cal(9), "##0.000")
        TxtCalData_0_5mA_1.Text = Format(HART_CAL.out_cal(0), "###0.000")
        TxtCalData_19_5mA_1.Text = Format(HART_CAL.out_cal(1), "##0.000")

        ' The write command gets dserial, 1 and 6272 after the display is filled, and its return
        ' value is not checked, so the method ends normally whatever it reports.
        Command_WRITE_HART_CAL_DATA(dserial, 1, 6272)
        Me.Cursor = Cursors.Default
        Exit Sub

' Any error while reading the file, decoding it or calling the write command lands here with this
' message.
err_proc:
        MessageBox.Show("Save did not work")

        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

End Class
