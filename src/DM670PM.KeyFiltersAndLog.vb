' Form logic for the DM670PM screen. It limits the characters that can be typed into the message
' and relay title boxes, and shows or hides relay setting controls to match the chosen relay
' action. It reads the device log block by block over the smart display port into a shared buffer.
' It writes the log arrays and the tag manifest to a semicolon-separated file, clears the device
' log, and binds the profile table to a grid. The shared loading flag is a gate:
' check_range_config and Draw_X_Y_Grid_Profile do nothing while it is set, and the grid routine
' sets it itself while binding.
Imports USB_FTDI.Globals
Imports USB_FTDI.USB_FTDI
Imports USB_FTDI.Network_Layer
Imports USB_FTDI.Smart_Display_comms
Imports System.IO
Imports System.Management
Imports System.Xml.Serialization
Imports System
Imports System.Drawing

Imports System.Math
Imports System.Runtime.InteropServices

Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form

#Region "Variables and Constants"
    ''' <summary>
    ''' Path picked in the save dialog of write_text; the StreamWriter opens this path.
    ''' </summary>
    Private my_filename As String
    ''' <summary>
    ''' Running record counter for the export; reset to 0 before writing, so the first row is
    ''' numbered 1.
    ''' </summary>
    Private chart_log_No As Integer
    ''' <summary>
    ''' Column heading texts placed in the export's column title row for the pressure and
    ''' temperature values.
    ''' </summary>
    Private pressure_units_string As String
    Private temperature_units_string As String
    ''' <summary>
    ''' Number format string applied to the second column of the profile grid.
    ''' </summary>
    Private display_format_string As String

#End Region
#Region "Check User Boxes for bad characters"
    ''' <summary>
    ''' Key filter: any character outside the accepted set is rejected by setting e.Handled to True,
    ''' so it never reaches the text box.
    ''' </summary>
    Private Sub TextBoxmessage2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage2.KeyPress

        ' The backspace branch leaves e.Handled at its default of False, so deleting still works.
        If Asc(e.KeyChar) = 8 Then
            ' backspace
        ElseIf Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
            ' ASCII 47 to 57 covers '/' and the digits 0 to 9.
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
            ' ASCII 65 to 90 is the uppercase letters A to Z.
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
            ' ASCII 97 to 122 is the lowercase letters a to z.
            e.Handled = False
        ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            ' Also accepted: '-', ':', '_', '\', space, NUL, DEL and control code 20.
            e.Handled = False
        Else
            ' Anything else, such as '.', ',' or ';', is swallowed.
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Same character filter as TextBoxmessage2; any change to the allowed set must be made in each
    ''' copy.
    ''' </summary>
    Private Sub TextBoxmessage3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage3.KeyPress

        If Asc(e.KeyChar) = 8 Then
            ' backspace
        ElseIf Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Same character filter as TextBoxmessage2.
    ''' </summary>
    Private Sub TextBoxmessage4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage4.KeyPress

        If Asc(e.KeyChar) = 8 Then
            ' backspace
        ElseIf Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Same character filter as TextBoxmessage2.
    ''' </summary>
    Private Sub TextBoxmessage5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage5.KeyPress

        If Asc(e.KeyChar) = 8 Then
            ' backspace
        ElseIf Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Same character filter as TextBoxmessage2.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage6.KeyPress

        If Asc(e.KeyChar) = 8 Then
            ' backspace
        ElseIf Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

#End Region
#Region " Set Screens accordingly "
    ''' <summary>
    ''' Maps each relay action index to a control layout. Index 1 to 4 shows a single set point plus
    ''' dead band, and 5 to 6 shows a band pair plus dead band. Index 7 to 10 shows a set point
    ''' without dead band, and 11 to 12 shows a band pair without dead band. Any other index changes
    ''' nothing.
    ''' </summary>
    Private Sub check_range_config()

        ' Skipped during loading, so layout changes are not made while controls are being filled.
        If Not loading Then

            ' Index 0 hides the whole relay A panel; the other branches change only the controls
            ' inside it.
            If cboRelayA_Action.SelectedIndex = 0 Then
                ' relay Disabled
                PanelArelay.Visible = False
            ElseIf cboRelayA_Action.SelectedIndex = 1 Or cboRelayA_Action.SelectedIndex = 2 Or cboRelayA_Action.SelectedIndex = 3 Or cboRelayA_Action.SelectedIndex = 4 Then
                ' In the single set point layout the high band label text is emptied, so it shows
                ' nothing.
                SetPoint_A.Visible = True
                HighBandA.Visible = False
                LowBandA.Visible = False
                lblHighBandA.Text = ""
                lblSetpointA.Text = "Set Point :"
                lblDeadBandA.Visible = True
                DeadBandA.Visible = True
            ElseIf cboRelayA_Action.SelectedIndex = 5 Or cboRelayA_Action.SelectedIndex = 6 Then
                ' Band mode reuses the set point label for the high band and the high band label
                ' for the low band.
                SetPoint_A.Visible = False
                HighBandA.Visible = True
                LowBandA.Visible = True
                lblHighBandA.Text = "Low Band :"
                lblSetpointA.Text = "High Band :"
                lblDeadBandA.Visible = True
                DeadBandA.Visible = True
            ElseIf cboRelayA_Action.SelectedIndex = 7 Or cboRelayA_Action.SelectedIndex = 8 Or cboRelayA_Action.SelectedIndex = 9 Or cboRelayA_Action.SelectedIndex = 10 Then
                ' Same layout as 1 to 4, except that the dead band input and its label are hidden.
                SetPoint_A.Visible = True
                HighBandA.Visible = False
                LowBandA.Visible = False
                lblHighBandA.Text = ""
                lblSetpointA.Text = "Set Point :"
                lblDeadBandA.Visible = False
                DeadBandA.Visible = False
            ElseIf cboRelayA_Action.SelectedIndex = 11 Or cboRelayA_Action.SelectedIndex = 12 Then
                ' Band mode with no dead band: the dead band is hidden and also forced to 0.
                SetPoint_A.Visible = False
                HighBandA.Visible = True
                LowBandA.Visible = True
                lblHighBandA.Text = "Low Band :"
                lblSetpointA.Text = "High Band :"
                lblDeadBandA.Visible = False
                DeadBandA.Visible = False
                ' Zeroing the hidden value means a dead band left over from an earlier action is
                ' not kept.
                DeadBandA.Value = 0
            End If

        End If

        ' Relay B follows the same mapping as relay A, with one extra action index, 13.
        If Not loading Then
            ' Reset to visible on every pass, so only index 13 leaves the process units label
            ' hidden.
            lblOut2ProcessUnits.Visible = True
            'relay B
            If cboRelayB_Action.SelectedIndex = 0 Or cboRelayB_Action.SelectedIndex = 13 Then
                ' relay Disabled
                PanelBrelay.Visible = False
                ' Index 13 first falls into the disabled branch, then re-shows the panel with
                ' every input and label hidden or blank.
                If cboRelayB_Action.SelectedIndex = 13 Then
                    PanelBrelay.Visible = True
                    SetPoint_B.Visible = False
                    lblHighBandB.Text = ""
                    lblSetpointB.Text = ""
                    HighBandB.Visible = False
                    LowBandB.Visible = False
                    DeadBandB.Visible = False
                    ' The units label is hidden too, so the visible panel shows none of its inputs
                    ' or labels.
                    lblOut2ProcessUnits.Visible = False
                    lblDeadBandB.Visible = False

                End If
            ElseIf cboRelayB_Action.SelectedIndex = 1 Or cboRelayB_Action.SelectedIndex = 2 Or cboRelayB_Action.SelectedIndex = 3 Or cboRelayB_Action.SelectedIndex = 4 Then
                ' Single set point layout, as for relay A indices 1 to 4.
                SetPoint_B.Visible = True
                HighBandB.Visible = False
                LowBandB.Visible = False
                lblHighBandB.Text = ""
                lblSetpointB.Text = "Set Point :"
                lblDeadBandB.Visible = True
                DeadBandB.Visible = True
            ElseIf cboRelayB_Action.SelectedIndex = 5 Or cboRelayB_Action.SelectedIndex = 6 Then
                ' Band pair layout with dead band, with the same label swap as relay A.
                SetPoint_B.Visible = False
                HighBandB.Visible = True
                LowBandB.Visible = True
                lblHighBandB.Text = "Low Band :"
                lblSetpointB.Text = "High Band :"
                lblDeadBandB.Visible = True
                DeadBandB.Visible = True
            ElseIf cboRelayB_Action.SelectedIndex = 7 Or cboRelayB_Action.SelectedIndex = 8 Or cboRelayB_Action.SelectedIndex = 9 Or cboRelayB_Action.SelectedIndex = 10 Then
                ' Set point without dead band, as for relay A indices 7 to 10.
                SetPoint_B.Visible = True
                HighBandB.Visible = False
                LowBandB.Visible = False
                lblHighBandB.Text = ""
                lblSetpointB.Text = "Set Point :"
                lblDeadBandB.Visible = False
                DeadBandB.Visible = False
            ElseIf cboRelayB_Action.SelectedIndex = 11 Or cboRelayB_Action.SelectedIndex = 12 Then
                ' Band pair without dead band; the dead band value is zeroed as for relay A.
                SetPoint_B.Visible = False
                HighBandB.Visible = True
                LowBandB.Visible = True
                lblHighBandB.Text = "Low Band :"
                lblSetpointB.Text = "High Band :"
                lblDeadBandB.Visible = False
                DeadBandB.Visible = False
                ' Keeps a hidden dead band at 0, so no earlier dead band value is kept.
                DeadBandB.Value = 0
            End If
        End If

    End Sub
#End Region
#Region "Relay Title block"
    Private Sub RelayA_title_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RelayA_title.KeyPress

        If Asc(e.KeyChar) = 8 Then
            ' backspace
        ElseIf Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub
    Private Sub RelayB_Title_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RelayB_title.KeyPress

        If Asc(e.KeyChar) = 8 Then
            ' backspace
        ElseIf Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) = 45 Or Asc(e.KeyChar) = 58 Or Asc(e.KeyChar) = 95 Or Asc(e.KeyChar) = 92 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 20 Or Asc(e.KeyChar) = 32 Or Asc(e.KeyChar) = 127 Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

#End Region
#Region " Log Data Functions and stuff"
    ''' <summary>
    ''' Reads the device log into smart_display_Log_buffer in 240-byte blocks. The port is opened
    ''' and closed once per block. Reading stops at the first failed block, whose status is returned, and the error path
    ''' returns a failed status as well.
    ''' </summary>
    Private Function Command_READ_DM670PM_LOG_DATA(ByVal dSerial As String, ByVal device_address As Byte, ByVal memory_address As Integer, ByVal No_logs As Integer) As FT_ERRORS
        ' Zero-based index of the 240-byte block being read.
        Dim block As Integer
        ' Message buffer reused for each request and reply; the reply status sits at index 1 and
        ' the data starts at index 3.
        Dim pDataOut(3) As Byte, I_loop As Integer
        Dim sData(3) As Long
        ' With No_logs of 0 this works out to -1, so the loop does not run. The function then
        ' returns whatever the shared ftStatus already held.
        Dim last_block As Integer
        ' Byte offset in smart_display_Log_buffer where this block's data lands.
        Dim log_pointer As Integer
        ' Unstructured handler: a runtime error anywhere below jumps to ErrorHandler.
        On Error GoTo ErrorHandler

        ' Each log record takes 15 bytes and each read returns 240 bytes. For example, 100 logs
        ' gives (1500 + 239) \ 240 - 1 = 6 as the last block.
        last_block = (No_logs * 15 + 239) \ 240 - 1
        ' The loop bound is inclusive, so 100 logs reads blocks 0 to 6. That is 7 x 240 = 1680
        ' bytes, which covers the 1500 needed, and the buffer must hold that many.
        For block = 0 To last_block
            ' ftStatus is the shared status field; each step below runs only if the one before
            ' left it at FT_OK.
            ftStatus = Smart_Display_comms.Open_Port_For_smart_display_Communications(dSerial)
            ' For example, block 3 starts at byte 720 of the log buffer.
            log_pointer = block * 240
            ' read in a loop making up the log
            ReDim pDataOut(3)
            If ftStatus = FT_ERRORS.FT_OK Then
                ' Requests 240 bytes at memory_address + block, so the device address moves
                ' forward by one per block, not by 240.
                ftStatus = USB_FTDI.Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, 240, memory_address + block, pDataOut, True)
                If ftStatus = FT_ERRORS.FT_OK Then
                    ' The reply is returned in pDataOut.
                    ftStatus = Send_smart_display_block_Message(pDataOut, False, device_address)
                    If ftStatus = FT_ERRORS.FT_OK Then

                        'read back the data into the hardware buffer
                        If pDataOut(1) <> 4 Then
                            ' A reply whose status byte is not 4 is treated as an I/O failure, and
                            ' none of its bytes are copied.
                            ftStatus = FT_ERRORS.FT_IO_ERROR
                        Else
                            ' Copies reply bytes 3 to 242 into buffer positions log_pointer to
                            ' log_pointer + 239.
                            For I_loop = 0 To 239
                                smart_display_Log_buffer(I_loop + log_pointer) = pDataOut(I_loop + 3)
                            Next
                        End If
                    End If
                End If
            End If
            ' The port is closed after every block, whether the block succeeded or failed.
            Smart_Display_comms.Close_Port_smart_display()
            ' Stops at the first failure; blocks already copied stay in the buffer.
            If ftStatus <> FT_ERRORS.FT_OK Then Exit For
        Next

        ' Second close after the loop; the normal path ends here and returns the status of the
        ' last block tried.
        Smart_Display_comms.Close_Port_smart_display()
        Return ftStatus
ErrorHandler:
        ' A runtime error that happened while the status was still FT_OK is reported as
        ' FT_INVALID_PARAMETER, so the caller does not read it as success.
        If ftStatus = FT_ERRORS.FT_OK Then ftStatus = FT_ERRORS.FT_INVALID_PARAMETER
        Command_READ_DM670PM_LOG_DATA = ftStatus
        Smart_Display_comms.Close_Port_smart_display()
        Exit Function
    End Function


    ''' <summary>
    ''' Exports the log arrays to a file the user picks. It asks twice: whether to save at all, and
    ''' whether to delete an existing default file. Returning early on either No or a cancelled
    ''' dialog leaves no file written.
    ''' </summary>
    Private Sub write_text()
        Dim month As String
        Dim day As String
        Dim year As String
        Dim minutes As String
        Dim seconds As String
        Dim hours As String
        Dim my_Documents_Path As String
        Dim specialfolder1 As New specialfolder
        Dim lineofdots As String
        Dim lineofdots1 As String
        Dim default_filename As String
        Dim strAlarm As String
        Dim strDateTime As String
        Dim strTimeTime As String
        Dim strDate As String


        Dim strVersion As String


        ' lineofdots is reused as the prompt text for each message box.
        lineofdots = "Save log Data to file?"
        If MsgBox(lineofdots, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' The export folder is based on the desktop, even though the variable name says
            ' documents.
            my_Documents_Path = specialfolder1.GetSpecialFolderLocation(specialfolder.CSIDL.DESKTOP)
            Me.Cursor = Cursors.WaitCursor

            ' Subfolder named from the model and supplier customisation strings; it is created if
            ' it does not exist.
            lineofdots1 = Path.Combine(my_Documents_Path, Customise.DM670PM_MODEL + " " + Customise.Supplier_Name + "\Diagnostics Log (.csv format)")
            If Not Directory.Exists(lineofdots1) Then
                Directory.CreateDirectory(lineofdots1)
            Else
                'directory already exists, so do nothing
            End If
            ' Suggested file name for the save dialog; it is also the file the delete prompt
            ' refers to.
            default_filename = Path.Combine(lineofdots1, " Log1.csv")
            If System.IO.File.Exists(default_filename) Then
                lineofdots = "Log file already exists, do you wish to start a new log file?"
                If MsgBox(lineofdots, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    ' Retries the delete until it succeeds. Each IOException, such as a file held
                    ' open elsewhere, shows a prompt before the next try. Other exception types
                    ' are not caught here.
                    Do
                        Try
                            System.IO.File.Delete(default_filename)
                            Exit Do
                        Catch IOEx As IO.IOException
                            System.Windows.Forms.MessageBox.Show("File is open within another application, please close before continuing")
                        End Try
                        ' Lets the form process messages between retries.
                        Application.DoEvents()
                    Loop
                End If
            Else
                'new file does not exist!
            End If
            ' create a save dialogue for the data
            Welcome.SaveFileDialog.Title = "Save File"
            ' Both filter entries are the same csv filter; FilterIndex 2 selects the second one.
            Welcome.SaveFileDialog.Filter = "All files (*.csv)|*.csv|All files (*.csv)|*.csv"
            Welcome.SaveFileDialog.FileName = default_filename
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            Welcome.SaveFileDialog.InitialDirectory = lineofdots1

            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The chosen path is also stored in config_apppath, so other code reading that
                ' field sees the export path.
                my_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                System.Windows.Forms.MessageBox.Show("File save abandoned")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            ' don't do anything
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        ' Reset here so numbering restarts at 1 for each export.
        chart_log_No = 0

        ' Opened in append mode, so rows are added after any content already in an existing file.
        ' Values are separated by semicolons, not commas.
        Using file As System.IO.StreamWriter = New System.IO.StreamWriter(my_filename, True)
            ' Pads each value to two digits: 7 becomes "07", while 14 stays "14". The header time
            ' comes from the manifest's log_time_now, not from the system clock.
            If smart_display_tag_manifest.log_time_now.hours <= 9 Then hours = "0" + CStr(smart_display_tag_manifest.log_time_now.hours) Else hours = CStr(smart_display_tag_manifest.log_time_now.hours)
            If smart_display_tag_manifest.log_time_now.minutes <= 9 Then minutes = "0" + CStr(smart_display_tag_manifest.log_time_now.minutes) Else minutes = CStr(smart_display_tag_manifest.log_time_now.minutes)
            If smart_display_tag_manifest.log_time_now.seconds <= 9 Then seconds = "0" + CStr(smart_display_tag_manifest.log_time_now.seconds) Else seconds = CStr(smart_display_tag_manifest.log_time_now.seconds)
            If smart_display_tag_manifest.log_time_now.day <= 9 Then day = "0" + CStr(smart_display_tag_manifest.log_time_now.day) Else day = CStr(smart_display_tag_manifest.log_time_now.day)
            If smart_display_tag_manifest.log_time_now.month <= 9 Then month = "0" + CStr(smart_display_tag_manifest.log_time_now.month) Else month = CStr(smart_display_tag_manifest.log_time_now.month)
            If smart_display_tag_manifest.log_time_now.year <= 9 Then year = "0" + CStr(smart_display_tag_manifest.log_time_now.year) Else year = CStr(smart_display_tag_manifest.log_time_now.year)

            '--------------------------------------------------------------------------------------------------------
            'header section
            '--------------------------------------------------------------------------------------------------------
            file.WriteLine("ID ;" + CStr(smart_display_tag_manifest.ID) + ";;;")
            file.WriteLine("Tag Number ;" + smart_display_tag_manifest.Tag_No + ";;;")
            file.WriteLine("Contact ;" + smart_display_tag_manifest.web_address + ";;")
            file.WriteLine("Read Time ;" + hours + ":" + minutes + ":" + seconds + ";;;")
            file.WriteLine("Read Date ;" + day + "/" + month + "/" + year + ";;;")
            file.WriteLine("Log Rate ;" + CStr(smart_display_tag_manifest.Log_Rate) + " Seconds ;;;")
            file.WriteLine("Log No ;Date ;Time ;" & pressure_units_string & ";" & temperature_units_string & ";RLY   ")
            file.WriteLine("")
            ' One row per record, for indices 0 to no_logs - 1 of the parallel log arrays. A
            ' no_logs of 0 writes only the header.
            For looper As Integer = 0 To smart_display_tag_manifest.no_logs - 1
                ' Only bit 0 of the alarm flag sets the relay column. A flag of 3 gives "On", and
                ' a flag of 2 gives "Off".
                If log_alarm_flag(looper) And &H1 Then
                    strAlarm = "On"
                Else
                    strAlarm = "Off"
                End If
                strDateTime = ""
                strDateTime = log_Pressure(looper)
                strTimeTime = ""
                strTimeTime = log_Temperature(looper)
                ' Each record's time parts are padded the same way as the header; the record's
                ' year is written unpadded.
                If log_hours(looper) <= 9 Then hours = "0" + CStr(log_hours(looper)) Else hours = CStr(log_hours(looper))
                If log_minutes(looper) <= 9 Then minutes = "0" + CStr(log_minutes(looper)) Else minutes = CStr(log_minutes(looper))
                If log_Seconds(looper) <= 9 Then seconds = "0" + CStr(log_Seconds(looper)) Else seconds = CStr(log_Seconds(looper))
                If log_day(looper) <= 9 Then day = "0" + CStr(log_day(looper)) Else day = CStr(log_day(looper))
                If log_month(looper) <= 9 Then month = "0" + CStr(log_month(looper)) Else month = CStr(log_month(looper))

                strVersion = ""
                strVersion = hours + ":" + minutes + ":" + seconds
                ' The date is written as day/month/year, for example "05/11/" followed by the year
                ' value.
                strDate = day + "/" + month + "/" + CStr(log_year(looper))

                ' Row layout: record number, date, time, pressure, temperature, relay state. This
                ' matches the column title row written above.
                file.WriteLine(chart_log_No + 1 & ";" & strDate & ";" & strVersion & ";" & log_Pressure(looper) & ";" & log_Temperature(looper) & ";" & strAlarm)
                chart_log_No = chart_log_No + 1
            Next looper

            ' The Using block would also dispose the writer; the explicit Close flushes it first.
            file.Close()
        End Using
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Clears the device log through Command_CLR_DM600_log, passing device address 0. A message box
    ''' appears if the call returns a status other than FT_OK or raises an error.
    ''' </summary>
    Private Sub ClearLogData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLogData.Click
        Dim retCode As FT_ERRORS
        ' Timer1 is stopped while the command runs and is re-enabled on both the normal path and
        ' the error path.
        Timer1.Enabled = False
        On Error GoTo ErrorHandler
        Me.Cursor = Cursors.WaitCursor
        retCode = Command_CLR_DM600_log(dserial, 0)
        If retCode <> FT_ERRORS.FT_OK Then
            MsgBox("Clear log did not work")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' After the message, Resume Next continues at the statement after the one that raised the error.
' So the lines after the failing statement also run, and that can include a second re-enable and
' the same message again.
ErrorHandler:
        MsgBox("Clear log did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

#End Region
#Region " Set up Grid profile"
    ''' <summary>
    ''' Rebinds the profile grid to a new table from X_Y_Table_Profile, then styles its two columns
    ''' and sorts by the first.
    ''' </summary>
    Public Sub Draw_X_Y_Grid_Profile()
        ' Does nothing if a load is already in progress, which also blocks re-entry from handlers
        ' fired by the binding.
        If Not loading Then
            ' Holds loading True only while DataSource is assigned, so routines that check the
            ' flag, such as check_range_config, stay idle during binding.
            loading = True
            DataGridProfile.DataSource = X_Y_Table_Profile()
            loading = False
            ' Columns are styled after binding because setting DataSource regenerates them. The
            ' code assumes the table yields at least two columns.
            DataGridProfile.Columns(0).Width = 250
            DataGridProfile.Columns(0).DefaultCellStyle.ForeColor = Drawing.Color.Blue
            DataGridProfile.Columns(1).Width = 250
            DataGridProfile.Columns(1).DefaultCellStyle.ForeColor = Drawing.Color.Crimson

            DataGridProfile.Columns(1).DefaultCellStyle.Format = display_format_string
            ' Sorts ascending on the first column, so rows show in that column's order whatever
            ' order the table returns.
            DataGridProfile.Sort(DataGridProfile.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        End If
    End Sub

#End Region

End Class
