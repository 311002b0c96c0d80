' Reads a logging manifest from a device over the smart-display serial link and unpacks it at
' fixed byte offsets into the shared smart_display_tag_manifest structure. It also keeps seven
' range thresholds in ascending order in either a Celsius or a Fahrenheit set of boxes, and always
' passes the Celsius values on to DM600_config.display_message_float. Three checkbox handlers feed
' the advanced-mode flag into DM600_config.int(4) and show ToolStripWarning, but only when the
' shared loading flag is clear. Seven identical KeyPress handlers limit the message text boxes to
' a fixed set of characters. For the device read, the port is opened before the request is built
' and sent, and it is closed on both the normal and the error exit.
Imports System.ComponentModel
Imports USB_FTDI
Imports FTDI_Definitions
Imports Network_Layer
Imports Smart_Display_comms
Imports DM600_Hub_Definitions
Imports DM600_Hub_CDM
Imports Data_security
Imports System.Net.Mail
Imports DotNetUpdater
Imports Globals


Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the port for dSerial and sends a READ_DATA block request to device_address. It checks
    ''' that reply byte 1 is 4, then copies every field of the reply into
    ''' smart_display_tag_manifest. Returns the last FT_ERRORS status, which is also left in the
    ''' shared ftStatus field. Fields are read up to offset 160, so the reply in Message must be at
    ''' least 161 bytes long. A shorter reply raises an index error, which reaches exit_sub and is
    ''' reported as FT_INVALID_PARAMETER.
    ''' </summary>
    Private Function Command_READ_DM670TM_LOG_MANIFEST(ByVal dSerial As String, ByVal device_address As Byte) As FT_ERRORS
        ' Any runtime error in the body jumps to exit_sub, including an out-of-range index into
        ' Message or a failed conversion in a Transfer helper. Fields assigned before the error
        ' keep their new values, so the manifest can be left partly updated.
        On Error GoTo exit_sub
        Dim Message() As Byte = New Byte(3) {}
        Dim LM() As Long = New Long(3) {}
        ' Each later step runs only while ftStatus is still FT_OK. The first failing call's status
        ' is the one returned, and the manifest is not touched.
        ftStatus = Smart_Display_comms.Open_Port_For_smart_display_Communications(dSerial)
        If ftStatus = FT_ERRORS.FT_OK Then
            ftStatus = Build_block_message(device_address, COMMAND_FUNCTION.READ_DATA, &HA0, 50188, Message, True)
            If ftStatus = FT_ERRORS.FT_OK Then
                ' The reply is read from Message once this call returns. Every offset below is
                ' measured in that reply buffer, not in the request that was built.
                ftStatus = Send_smart_display_block_Message(Message, False, device_address)
                If ftStatus = FT_ERRORS.FT_OK Then
                    ' A reply whose byte 1 is not 4 is rejected as FT_INVALID_PARAMETER before any
                    ' field is copied, so the manifest keeps its earlier contents.
                    If Message(1) <> 4 Then
                        ftStatus = FT_ERRORS.FT_INVALID_PARAMETER
                    Else
                        ' Two-byte integers start at offset 3. Strings take a start and an end
                        ' index, and each following field begins one past the end index. For
                        ' example, Tag_No runs from 5 to 28 and web_address starts at 29, which
                        ' makes each string 24 bytes.
                        smart_display_tag_manifest.ID = TransferByteArray2twoByteInterger(3, Message)
                        smart_display_tag_manifest.Tag_No = TransferByteArray2String(5, 28, Message, False, False)
                        smart_display_tag_manifest.web_address = TransferByteArray2String(29, 52, Message, False, False)
                        smart_display_tag_manifest.log_pointer = TransferByteArray2twoByteInterger(53, Message)
                        smart_display_tag_manifest.Log_Rate = TransferByteArray2twoByteInterger(55, Message)
                        smart_display_tag_manifest.Log_Type = TransferByteArray2twoByteInterger(57, Message)
                        smart_display_tag_manifest.model = TransferByteArray2twoByteInterger(59, Message)
                        smart_display_tag_manifest.sensor = TransferByteArray2twoByteInterger(61, Message)
                        smart_display_tag_manifest.battery = TransferByteArray2twoByteInterger(63, Message)
                        ' Both delayed-start values are single bytes taken as they are. log_full
                        ' therefore starts at 67, right after them.
                        smart_display_tag_manifest.delayed_start = Message(65)
                        smart_display_tag_manifest.delayed_start_state = Message(66)
                        smart_display_tag_manifest.log_full = TransferByteArray2twoByteInterger(67, Message)
                        smart_display_tag_manifest.Log_rollover = TransferByteArray2twoByteInterger(69, Message)
                        smart_display_tag_manifest.file_No_Logs = TransferByteArray2twoByteInterger(71, Message)
                        smart_display_tag_manifest.Max_Logs = TransferByteArray2twoByteInterger(73, Message)
                        ' Floats take four bytes each: latitude at 75, longitude at 79, and so on
                        ' up to PV at 103. The two integers after PV begin at 107.
                        smart_display_tag_manifest.latitude = TransferByteArray2Float(75, Message)
                        smart_display_tag_manifest.longitude = TransferByteArray2Float(79, Message)
                        smart_display_tag_manifest.low_PV_range = TransferByteArray2Float(83, Message)
                        smart_display_tag_manifest.high_PV_range = TransferByteArray2Float(87, Message)
                        smart_display_tag_manifest.min_PV_range = TransferByteArray2Float(91, Message)
                        smart_display_tag_manifest.max_PV_range = TransferByteArray2Float(95, Message)
                        smart_display_tag_manifest.float_1 = TransferByteArray2Float(99, Message)
                        smart_display_tag_manifest.PV = TransferByteArray2Float(103, Message)
                        smart_display_tag_manifest.no_logs = TransferByteArray2twoByteInterger(107, Message)
                        smart_display_tag_manifest.spare_int = TransferByteArray2twoByteInterger(109, Message)
                        ' The four password bytes are copied as they are, with no conversion.
                        smart_display_tag_manifest.password_byte_0 = Message(111)
                        smart_display_tag_manifest.password_byte_1 = Message(112)
                        smart_display_tag_manifest.password_byte_2 = Message(113)
                        smart_display_tag_manifest.password_byte_3 = Message(114)

                        ' Each timestamp takes six consecutive single bytes in the order day,
                        ' month, year, hours, minutes, seconds. The five timestamps start at 115,
                        ' 121, 127, 133 and 139. The year field therefore only holds 0 to 255.
                        smart_display_tag_manifest.log_time_now.day = Message(115)
                        smart_display_tag_manifest.log_time_now.month = Message(116)
                        smart_display_tag_manifest.log_time_now.year = Message(117)
                        smart_display_tag_manifest.log_time_now.hours = Message(118)
                        smart_display_tag_manifest.log_time_now.minutes = Message(119)
                        smart_display_tag_manifest.log_time_now.seconds = Message(120)

                        smart_display_tag_manifest.start_time.day = Message(121)
                        smart_display_tag_manifest.start_time.month = Message(122)
                        smart_display_tag_manifest.start_time.year = Message(123)
                        smart_display_tag_manifest.start_time.hours = Message(124)
                        smart_display_tag_manifest.start_time.minutes = Message(125)
                        smart_display_tag_manifest.start_time.seconds = Message(126)

                        smart_display_tag_manifest.stop_time.day = Message(127)
                        smart_display_tag_manifest.stop_time.month = Message(128)
                        smart_display_tag_manifest.stop_time.year = Message(129)
                        smart_display_tag_manifest.stop_time.hours = Message(130)
                        smart_display_tag_manifest.stop_time.minutes = Message(131)
                        smart_display_tag_manifest.stop_time.seconds = Message(132)

                        smart_display_tag_manifest.min_log_time.day = Message(133)
                        smart_display_tag_manifest.min_log_time.month = Message(134)
                        smart_display_tag_manifest.min_log_time.year = Message(135)
                        smart_display_tag_manifest.min_log_time.hours = Message(136)
                        smart_display_tag_manifest.min_log_time.minutes = Message(137)
                        smart_display_tag_manifest.min_log_time.seconds = Message(138)

                        smart_display_tag_manifest.max_log_time.day = Message(139)
                        smart_display_tag_manifest.max_log_time.month = Message(140)
                        smart_display_tag_manifest.max_log_time.year = Message(141)
                        smart_display_tag_manifest.max_log_time.hours = Message(142)
                        smart_display_tag_manifest.max_log_time.minutes = Message(143)
                        smart_display_tag_manifest.max_log_time.seconds = Message(144)

                        ' The unit string spans offsets 145 through 154, which is ten bytes. The
                        ' delayed-start timestamp follows at 155, ending at offset 160.
                        smart_display_tag_manifest.log_unit_string = TransferByteArray2String(145, 154, Message, False, False)

                        smart_display_tag_manifest.delayed_start_time.day = Message(155)
                        smart_display_tag_manifest.delayed_start_time.month = Message(156)
                        smart_display_tag_manifest.delayed_start_time.year = Message(157)
                        smart_display_tag_manifest.delayed_start_time.hours = Message(158)
                        smart_display_tag_manifest.delayed_start_time.minutes = Message(159)
                        smart_display_tag_manifest.delayed_start_time.seconds = Message(160)

                    End If
                End If
            End If
        End If
        ' The normal path calls Close_Port whatever ftStatus is, even when opening the port
        ' failed.
        Command_READ_DM670TM_LOG_MANIFEST = ftStatus
        Close_Port()
        Exit Function
exit_sub:
        ' A status that was still FT_OK when the error hit is turned into FT_INVALID_PARAMETER, so
        ' callers never see success after an exception. A status that had already failed is kept.
        If ftStatus = FT_ERRORS.FT_OK Then ftStatus = FT_ERRORS.FT_INVALID_PARAMETER
        Command_READ_DM670TM_LOG_MANIFEST = ftStatus
        Close_Port()
        Exit Function
    End Function

    'Special events 670TM

    Private Sub Disply_Temp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Programmatic checkbox changes made while loading is set are ignored. Because of this,
        ' only user changes update the config and show the warning.
        If loading Then Exit Sub
        ' update_display_mode reads only AdvancedModeCheckBox, so this checkbox's own state is not
        ' written anywhere here.
        update_display_mode()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Same guard and effect as the display-temperature handler. The config value comes from
    ''' AdvancedModeCheckBox, not from this checkbox.
    ''' </summary>
    Private Sub Temp_Max_min_Time_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub
        update_display_mode()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' ComboSelection names the box, 1 to 7, whose value was just edited. That value is saved, the
    ''' seven boxes of the active unit are sorted ascending, and focus moves to the box now holding
    ''' the saved value. For example, with 10,20,30,40,50,60,70, setting box 2 to 55 gives
    ''' 10,30,40,50,55,60,70 and focuses box 5. If values are duplicated, the first equal box gets
    ''' focus. A selection outside 1 to 7 leaves RangeData at 0.
    ''' </summary>
    Public Sub SortRangedValues(ByVal ComboSelection As Int32)
        Dim RangeData As Decimal
        Dim C1 As Decimal
        Dim C2 As Decimal
        Dim C3 As Decimal
        Dim C4 As Decimal
        Dim C5 As Decimal
        Dim C6 As Decimal
        Dim C7 As Decimal
        Dim Container() As Decimal

        Dim F1 As Decimal
        Dim F2 As Decimal
        Dim F3 As Decimal
        Dim F4 As Decimal
        Dim F5 As Decimal
        Dim F6 As Decimal
        Dim F7 As Decimal
        Dim Container_F() As Decimal
        ' RadioButton_degC picks which set of boxes is the source. The Celsius set is updated in
        ' both branches.
        If (RadioButton_degC.Checked) Then
            If ComboSelection = 1 Then
                RangeData = NumericUpDownRange1.Value
            ElseIf ComboSelection = 2 Then
                RangeData = NumericUpDownRange2.Value
            ElseIf ComboSelection = 3 Then
                RangeData = NumericUpDownRange3.Value
            ElseIf ComboSelection = 4 Then
                RangeData = NumericUpDownRange4.Value
            ElseIf ComboSelection = 5 Then
                RangeData = NumericUpDownRange5.Value
            ElseIf ComboSelection = 6 Then
                RangeData = NumericUpDownRange6.Value
            ElseIf ComboSelection = 7 Then
                RangeData = NumericUpDownRange7.Value
            End If

            C1 = NumericUpDownRange1.Value
            C2 = NumericUpDownRange2.Value
            C3 = NumericUpDownRange3.Value
            C4 = NumericUpDownRange4.Value
            C5 = NumericUpDownRange5.Value
            C6 = NumericUpDownRange6.Value
            C7 = NumericUpDownRange7.Value
            Container = New Decimal(6) {}
            Container(0) = C1
            Container(1) = C2
            Container(2) = C3
            Container(3) = C4
            Container(4) = C5
            Container(5) = C6
            Container(6) = C7

            ' Array.Sort orders the Decimal values ascending. Writing them back by index makes box
            ' 1 the smallest and box 7 the largest.
            Array.Sort(Container)
            ' Assigning Value raises each box's ValueChanged event whenever the value actually
            ' changes.
            NumericUpDownRange1.Value = Container(0)
            NumericUpDownRange2.Value = Container(1)
            NumericUpDownRange3.Value = Container(2)
            NumericUpDownRange4.Value = Container(3)
            NumericUpDownRange5.Value = Container(4)
            NumericUpDownRange6.Value = Container(5)
            NumericUpDownRange7.Value = Container(6)

            ' The LabelCopyRange labels, numbered 0 to 6, mirror boxes 1 to 7 after sorting, so
            ' they always show the ordered values.
            LabelCopyRange0.Text = CStr(NumericUpDownRange1.Value)
            LabelCopyRange1.Text = CStr(NumericUpDownRange2.Value)
            LabelCopyRange2.Text = CStr(NumericUpDownRange3.Value)
            LabelCopyRange3.Text = CStr(NumericUpDownRange4.Value)
            LabelCopyRange4.Text = CStr(NumericUpDownRange5.Value)
            LabelCopyRange5.Text = CStr(NumericUpDownRange6.Value)
            LabelCopyRange6.Text = CStr(NumericUpDownRange7.Value)

            ' The saved value is searched for in box order, because sorting may have moved it to
            ' another position.
            If NumericUpDownRange1.Value = RangeData Then
                NumericUpDownRange1.[Select]()
            ElseIf NumericUpDownRange2.Value = RangeData Then
                NumericUpDownRange2.[Select]()
            ElseIf NumericUpDownRange3.Value = RangeData Then
                NumericUpDownRange3.[Select]()
            ElseIf NumericUpDownRange4.Value = RangeData Then
                NumericUpDownRange4.[Select]()
            ElseIf NumericUpDownRange5.Value = RangeData Then
                NumericUpDownRange5.[Select]()
            ElseIf NumericUpDownRange6.Value = RangeData Then
                NumericUpDownRange6.[Select]()
            ElseIf NumericUpDownRange7.Value = RangeData Then
                NumericUpDownRange7.[Select]()
            End If

        Else
            'F
            If ComboSelection = 1 Then
                ' Fahrenheit branch. The same sort and focus logic runs on the _F boxes, and the
                ' labels show Fahrenheit values.
                RangeData = NumericUpDownRange1_F.Value
            ElseIf ComboSelection = 2 Then
                RangeData = NumericUpDownRange2_F.Value
            ElseIf ComboSelection = 3 Then
                RangeData = NumericUpDownRange3_F.Value
            ElseIf ComboSelection = 4 Then
                RangeData = NumericUpDownRange4_F.Value
            ElseIf ComboSelection = 5 Then
                RangeData = NumericUpDownRange5_F.Value
            ElseIf ComboSelection = 6 Then
                RangeData = NumericUpDownRange6_F.Value
            ElseIf ComboSelection = 7 Then
                RangeData = NumericUpDownRange7_F.Value
            End If


            F1 = NumericUpDownRange1_F.Value
            F2 = NumericUpDownRange2_F.Value
            F3 = NumericUpDownRange3_F.Value
            F4 = NumericUpDownRange4_F.Value
            F5 = NumericUpDownRange5_F.Value
            F6 = NumericUpDownRange6_F.Value
            F7 = NumericUpDownRange7_F.Value
            Container_F = New Decimal(6) {}
            Container_F(0) = F1
            Container_F(1) = F2
            Container_F(2) = F3
            Container_F(3) = F4
            Container_F(4) = F5
            Container_F(5) = F6
            Container_F(6) = F7

            ' The _F boxes are sorted on their own. The Celsius boxes are then rebuilt from them,
            ' not sorted separately.
            Array.Sort(Container_F)
            NumericUpDownRange1_F.Value = Container_F(0)
            NumericUpDownRange2_F.Value = Container_F(1)
            NumericUpDownRange3_F.Value = Container_F(2)
            NumericUpDownRange4_F.Value = Container_F(3)
            NumericUpDownRange5_F.Value = Container_F(4)
            NumericUpDownRange6_F.Value = Container_F(5)
            NumericUpDownRange7_F.Value = Container_F(6)

            LabelCopyRange0.Text = CStr(NumericUpDownRange1_F.Value)
            LabelCopyRange1.Text = CStr(NumericUpDownRange2_F.Value)
            LabelCopyRange2.Text = CStr(NumericUpDownRange3_F.Value)
            LabelCopyRange3.Text = CStr(NumericUpDownRange4_F.Value)
            LabelCopyRange4.Text = CStr(NumericUpDownRange5_F.Value)
            LabelCopyRange5.Text = CStr(NumericUpDownRange6_F.Value)
            LabelCopyRange6.Text = CStr(NumericUpDownRange7_F.Value)

            If NumericUpDownRange1_F.Value = RangeData Then
                NumericUpDownRange1_F.[Select]()
            ElseIf NumericUpDownRange2_F.Value = RangeData Then
                NumericUpDownRange2_F.[Select]()
            ElseIf NumericUpDownRange3_F.Value = RangeData Then
                NumericUpDownRange3_F.[Select]()
            ElseIf NumericUpDownRange4_F.Value = RangeData Then
                NumericUpDownRange4_F.[Select]()
            ElseIf NumericUpDownRange5_F.Value = RangeData Then
                NumericUpDownRange5_F.[Select]()
            ElseIf NumericUpDownRange6_F.Value = RangeData Then
                NumericUpDownRange6_F.[Select]()
            ElseIf NumericUpDownRange7_F.Value = RangeData Then
                NumericUpDownRange7_F.[Select]()
            End If

            'convert to celsius for transmission.
            NumericUpDownRange1.Value = ((NumericUpDownRange1_F.Value - 32) * 5) / 9
            ' Same formula for each box. For example, 212 °F gives (212 − 32) × 5 / 9 = 100 °C,
            ' and 50 °F gives 10 °C. The conversion only ever increases with its input, so the
            ' Celsius boxes stay in the same ascending order as the Fahrenheit ones.
            NumericUpDownRange2.Value = ((NumericUpDownRange2_F.Value - 32) * 5) / 9
            NumericUpDownRange3.Value = ((NumericUpDownRange3_F.Value - 32) * 5) / 9
            NumericUpDownRange4.Value = ((NumericUpDownRange4_F.Value - 32) * 5) / 9
            NumericUpDownRange5.Value = ((NumericUpDownRange5_F.Value - 32) * 5) / 9
            NumericUpDownRange6.Value = ((NumericUpDownRange6_F.Value - 32) * 5) / 9
            NumericUpDownRange7.Value = ((NumericUpDownRange7_F.Value - 32) * 5) / 9

        End If
        ' Both branches end with the Celsius boxes holding the sorted thresholds. The
        ' configuration slots 0 to 6 therefore always receive Celsius values in ascending order,
        ' whichever unit is shown.
        DM600_config.display_message_float(0) = NumericUpDownRange1.Value
        DM600_config.display_message_float(1) = NumericUpDownRange2.Value
        DM600_config.display_message_float(2) = NumericUpDownRange3.Value
        DM600_config.display_message_float(3) = NumericUpDownRange4.Value
        DM600_config.display_message_float(4) = NumericUpDownRange5.Value
        DM600_config.display_message_float(5) = NumericUpDownRange6.Value
        DM600_config.display_message_float(6) = NumericUpDownRange7.Value
    End Sub

    ''' <summary>
    ''' Same guard and effect as the other two checkbox handlers. This is the only one of the three
    ''' whose checkbox is actually read.
    ''' </summary>
    Private Sub Advanced_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If loading Then Exit Sub
        update_display_mode()
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Mode value 1 is stored in DM600_config.int(4) when AdvancedModeCheckBox is checked, and 0
    ''' otherwise. No other configuration value is touched.
    ''' </summary>
    Private Sub update_display_mode()
        ' Temperature and time mode
        If AdvancedModeCheckBox.Checked Then
            DM600_config.int(4) = 1
        Else
            DM600_config.int(4) = 0
        End If

    End Sub

    ''' <summary>
    ''' Backspace (Keys.Back) returns at once and is left unhandled, so it still deletes. Other keys
    ''' are allowed by character code: 47 to 57 ('/' and the digits), A to Z, a to z, and the listed
    ''' codes 45, 58, 95, 92, 0, 20, 32 and 127. Setting Handled to True discards any other
    ''' character. For example, '.' (46) is blocked, but '/' (47) passes because the digit range
    ''' starts one below '0'.
    ''' </summary>
    Private Sub TextBoxmessage0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage0.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If
        If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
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
    ''' Same filter as TextBoxmessage0_KeyPress. Any change to the allowed set has to be made in all
    ''' seven handlers to keep the boxes consistent.
    ''' </summary>
    Private Sub TextBoxmessage1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage1.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If
        If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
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
    ''' Same filter as TextBoxmessage0_KeyPress, with Backspace exempt and the same allowed codes.
    ''' </summary>
    Private Sub TextBoxmessage2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage2.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If
        If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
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
    ''' Same filter as TextBoxmessage0_KeyPress. Characters outside the allowed codes are marked
    ''' Handled and never reach the box.
    ''' </summary>
    Private Sub TextBoxmessage3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage3.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If
        If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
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
    ''' Same filter as TextBoxmessage0_KeyPress, applied to TextBoxmessage4.
    ''' </summary>
    Private Sub TextBoxmessage4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage4.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If
        If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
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
    ''' Same filter as TextBoxmessage0_KeyPress, applied to TextBoxmessage5.
    ''' </summary>
    Private Sub TextBoxmessage5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage5.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If
        If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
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
    ''' Same filter as TextBoxmessage0_KeyPress, applied to TextBoxmessage6, the last of the seven
    ''' message boxes.
    ''' </summary>
    Private Sub TextBoxmessage6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage6.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If
        If Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= 57 Then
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

End Class
