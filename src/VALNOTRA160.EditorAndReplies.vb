' Moves configuration and live readings between the DATA_VALNOTRA160 record, the PROCESS_1 values
' and the form's editor controls, and dispatches replies held in dataInBuff. EditorToConfig and
' DefaultToEditor both fill DATA_VALNOTRA160. DefaultToEditor then calls ConfigToEditor so the
' controls show the factory values. DecodeReply picks a branch from the reply code in the second
' buffer byte and from the shared BLOCK_ADDRESS, hands the buffer to a parser, and then refreshes
' the form through ProcessToEditor or ConfigToEditor. After a configuration block it sets
' BLOCK_ADDRESS to 0 and calls read_data, so the next &H68 reply is decoded as process data; every
' decode ends by clearing USB_Busy and restoring the cursor.
Partial Public Class VALNOTRA160
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the editor controls into DATA_VALNOTRA160. Nothing is sent to the device here.
    ''' </summary>
    Public Sub EditorToConfig()

        ' SelectedIndex is stored as it is, so the item order in each source list must match the
        ' source codes the record expects; a box with nothing selected gives -1.
        DATA_VALNOTRA160.CH2_Source(0) = Lk1Source.SelectedIndex
        DATA_VALNOTRA160.CH2_Source(1) = Lk2Source.SelectedIndex
        DATA_VALNOTRA160.CH2_Source(2) = Lk3Source.SelectedIndex
        DATA_VALNOTRA160.CH2_Source(3) = Lk4Source.SelectedIndex

        ' Each link slot 0 to 3 takes its low range, high range and error signal from the matching
        ' LKn controls. The CH2 low and high signals are not touched, so they keep whatever was
        ' last loaded into the record.
        DATA_VALNOTRA160.CH2_low_Range(0) = LK1LowRange.Value
        DATA_VALNOTRA160.CH2_High_Range(0) = LK1HighRange.Value
        DATA_VALNOTRA160.CH2_Error_Signal(0) = LK1ErrorSignal.Value

        DATA_VALNOTRA160.CH2_low_Range(1) = LK2LowRange.Value
        DATA_VALNOTRA160.CH2_High_Range(1) = LK2HighRange.Value
        DATA_VALNOTRA160.CH2_Error_Signal(1) = LK2ErrorSignal.Value

        DATA_VALNOTRA160.CH2_low_Range(2) = LK3LowRange.Value
        DATA_VALNOTRA160.CH2_High_Range(2) = LK3HighRange.Value
        DATA_VALNOTRA160.CH2_Error_Signal(2) = LK3ErrorSignal.Value

        DATA_VALNOTRA160.CH2_low_Range(3) = LK4LowRange.Value
        DATA_VALNOTRA160.CH2_High_Range(3) = LK4HighRange.Value
        DATA_VALNOTRA160.CH2_Error_Signal(3) = LK4ErrorSignal.Value

        '====================================================
        DATA_VALNOTRA160.CH1_Source(0) = CH1OutputSelect.SelectedIndex

        ' Only slot 0 of the CH1 arrays is edited; slots 1 to 3 keep their loaded values.
        DATA_VALNOTRA160.CH1_low_Range(0) = Ch1Lowrange.Value
        DATA_VALNOTRA160.CH1_High_Range(0) = Ch1HighRange.Value

        ' The CH1 signal span is fixed at 4 and 20 rather than read from a control, so each call
        ' overwrites any other span loaded for slot 0.
        DATA_VALNOTRA160.CH1_low_Signal(0) = 4
        DATA_VALNOTRA160.CH1_High_Signal(0) = 20
        DATA_VALNOTRA160.CH1_Error_Signal(0) = Ch1ErrorSignal.Value

        ' Offsets go to input_config_floats 0 and 2; indices 1, 3 and 6 to 15 are left as loaded.
        DATA_VALNOTRA160.input_config_floats(0) = HumidityOffset.Value
        DATA_VALNOTRA160.input_config_floats(2) = TemperatureOffset.Value

        ' Preset values are copied whether or not the matching preset boxes are checked; the
        ' checkboxes only set the flags further down.
        DATA_VALNOTRA160.input_config_floats(4) = NumericUpDownPreset_RH.Value
        DATA_VALNOTRA160.input_config_floats(5) = NumericUpDownPreset_Ta.Value

        ' Every CH1 and CH2 signal entry is reset to 0 on each call, whatever was in the record
        ' before.
        DATA_VALNOTRA160.CH1_signal(0) = 0
        DATA_VALNOTRA160.CH1_signal(1) = 0
        DATA_VALNOTRA160.CH1_signal(2) = 0
        DATA_VALNOTRA160.CH1_signal(3) = 0

        DATA_VALNOTRA160.CH2_signal(0) = 0
        DATA_VALNOTRA160.CH2_signal(1) = 0
        DATA_VALNOTRA160.CH2_signal(2) = 0
        DATA_VALNOTRA160.CH2_signal(3) = 0

        DATA_VALNOTRA160.Tag = txtTagNumber1.Text

        ' Checkbox states become 1 or 0 flags: the Ta preset flag goes in config_ints(6) and the
        ' RH preset flag in config_ints(2).
        If Preset_Ta.Checked = True Then
            DATA_VALNOTRA160.config_ints(6) = 1
        Else
            DATA_VALNOTRA160.config_ints(6) = 0
        End If

        If PresetRH.Checked = True Then
            ' Besides storing the flag, this shows or hides the RH preset box, so EditorToConfig
            ' also changes what the editor displays.
            NumericUpDownPreset_RH.Visible = True
            DATA_VALNOTRA160.config_ints(2) = 1
        Else
            NumericUpDownPreset_RH.Visible = False
            DATA_VALNOTRA160.config_ints(2) = 0
        End If

        ' The warning strip is shown after every copy, whether or not any value actually changed.
        ToolStripWarning.Visible = True

    End Sub

    ''' <summary>
    ''' Loads factory values into DATA_VALNOTRA160 and refreshes the editor from them. Nothing is sent to
    ''' the device.
    ''' </summary>
    Private Sub DefaultToEditor()

        ' Format turns each number into text before it is stored, with one decimal for offsets and
        ' ranges and three for signals, for example "21.500".
        DATA_VALNOTRA160.input_config_floats(0) = Format(0.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(1) = Format(1.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(2) = Format(0.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(3) = Format(1.0, "0.0")

        DATA_VALNOTRA160.input_config_floats(4) = Format(50.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(5) = Format(25.0, "0.0")

        ' Indices 6 to 15 are set in equal neighbouring pairs: -1, 11, 50, 75 and 101.
        DATA_VALNOTRA160.input_config_floats(6) = Format(-1.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(7) = Format(-1.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(8) = Format(11.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(9) = Format(11.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(10) = Format(50.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(11) = Format(50.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(12) = Format(75.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(13) = Format(75.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(14) = Format(101.0, "0.0")
        DATA_VALNOTRA160.input_config_floats(15) = Format(101.0, "0.0")

        ' All eight config_ints and modbus_ints are cleared, which also clears the preset flags at
        ' indices 2 and 6 that EditorToConfig sets.
        DATA_VALNOTRA160.config_ints(0) = 0
        DATA_VALNOTRA160.config_ints(1) = 0
        DATA_VALNOTRA160.config_ints(2) = 0
        DATA_VALNOTRA160.config_ints(3) = 0
        DATA_VALNOTRA160.config_ints(4) = 0
        DATA_VALNOTRA160.config_ints(5) = 0
        DATA_VALNOTRA160.config_ints(6) = 0
        DATA_VALNOTRA160.config_ints(7) = 0

        DATA_VALNOTRA160.modbus_ints(0) = 0
        DATA_VALNOTRA160.modbus_ints(1) = 0
        DATA_VALNOTRA160.modbus_ints(2) = 0
        DATA_VALNOTRA160.modbus_ints(3) = 0
        DATA_VALNOTRA160.modbus_ints(4) = 0
        DATA_VALNOTRA160.modbus_ints(5) = 0
        DATA_VALNOTRA160.modbus_ints(6) = 0
        DATA_VALNOTRA160.modbus_ints(7) = 0

        ' All four CH1 slots get a 4 to 20 signal span and a 21.5 error signal. They differ in
        ' source (0, 0, 2, 3) and in range; for example, slot 1 spans 10 to 90.
        DATA_VALNOTRA160.CH1_Source(0) = 0
        DATA_VALNOTRA160.CH1_signal(0) = 0
        DATA_VALNOTRA160.CH1_low_Range(0) = Format(0.0, "0.0")
        DATA_VALNOTRA160.CH1_High_Range(0) = Format(100.0, "0.0")
        DATA_VALNOTRA160.CH1_low_Signal(0) = Format(4.0, "0.000")
        DATA_VALNOTRA160.CH1_High_Signal(0) = Format(20.0, "0.000")
        DATA_VALNOTRA160.CH1_Error_Signal(0) = Format(21.5, "0.000")

        DATA_VALNOTRA160.CH1_Source(1) = 0
        DATA_VALNOTRA160.CH1_signal(1) = 0
        DATA_VALNOTRA160.CH1_low_Range(1) = Format(10.0, "0.0")
        DATA_VALNOTRA160.CH1_High_Range(1) = Format(90.0, "0.0")
        DATA_VALNOTRA160.CH1_low_Signal(1) = Format(4.0, "0.000")
        DATA_VALNOTRA160.CH1_High_Signal(1) = Format(20.0, "0.000")
        DATA_VALNOTRA160.CH1_Error_Signal(1) = Format(21.5, "0.000")

        DATA_VALNOTRA160.CH1_Source(2) = 2
        DATA_VALNOTRA160.CH1_signal(2) = 0
        DATA_VALNOTRA160.CH1_low_Range(2) = Format(0.0, "0.0")
        DATA_VALNOTRA160.CH1_High_Range(2) = Format(50.0, "0.0")
        DATA_VALNOTRA160.CH1_low_Signal(2) = Format(4.0, "0.000")
        DATA_VALNOTRA160.CH1_High_Signal(2) = Format(20.0, "0.000")
        DATA_VALNOTRA160.CH1_Error_Signal(2) = Format(21.5, "0.000")

        DATA_VALNOTRA160.CH1_Source(3) = 3
        DATA_VALNOTRA160.CH1_signal(3) = 0
        DATA_VALNOTRA160.CH1_low_Range(3) = Format(0.0, "0.0")
        DATA_VALNOTRA160.CH1_High_Range(3) = Format(20.0, "0.0")
        DATA_VALNOTRA160.CH1_low_Signal(3) = Format(4.0, "0.000")
        DATA_VALNOTRA160.CH1_High_Signal(3) = Format(20.0, "0.000")
        DATA_VALNOTRA160.CH1_Error_Signal(3) = Format(21.5, "0.000")

        'ch2 cfg

        DATA_VALNOTRA160.CH2_Source(0) = 1
        ' Every CH2 slot uses source 1 with a 4 to 20 span and a 21.5 error signal. Only the
        ' ranges differ; for example, slot 1 covers -30 to 70 and slot 3 covers -25 to 75.
        DATA_VALNOTRA160.CH2_signal(0) = 0
        DATA_VALNOTRA160.CH2_low_Range(0) = Format(0.0, "0.0")
        DATA_VALNOTRA160.CH2_High_Range(0) = Format(50.0, "0.0")
        DATA_VALNOTRA160.CH2_low_Signal(0) = Format(4.0, "0.000")
        DATA_VALNOTRA160.CH2_High_Signal(0) = Format(20.0, "0.000")
        DATA_VALNOTRA160.CH2_Error_Signal(0) = Format(21.5, "0.000")

        DATA_VALNOTRA160.CH2_Source(1) = 1
        DATA_VALNOTRA160.CH2_signal(1) = 0
        DATA_VALNOTRA160.CH2_low_Range(1) = Format(-30.0, "0.0")
        DATA_VALNOTRA160.CH2_High_Range(1) = Format(70.0, "0.0")
        DATA_VALNOTRA160.CH2_low_Signal(1) = Format(4.0, "0.000")
        DATA_VALNOTRA160.CH2_High_Signal(1) = Format(20.0, "0.000")
        DATA_VALNOTRA160.CH2_Error_Signal(1) = Format(21.5, "0.000")

        DATA_VALNOTRA160.CH2_Source(2) = 1
        DATA_VALNOTRA160.CH2_signal(2) = 0
        DATA_VALNOTRA160.CH2_low_Range(2) = Format(0.0, "0.0")
        DATA_VALNOTRA160.CH2_High_Range(2) = Format(100.0, "0.0")
        DATA_VALNOTRA160.CH2_low_Signal(2) = Format(4.0, "0.000")
        DATA_VALNOTRA160.CH2_High_Signal(2) = Format(20.0, "0.000")
        DATA_VALNOTRA160.CH2_Error_Signal(2) = Format(21.5, "0.000")

        DATA_VALNOTRA160.CH2_Source(3) = 1
        DATA_VALNOTRA160.CH2_signal(3) = 0
        DATA_VALNOTRA160.CH2_low_Range(3) = Format(-25.0, "0.0")
        DATA_VALNOTRA160.CH2_High_Range(3) = Format(75.0, "0.0")
        DATA_VALNOTRA160.CH2_low_Signal(3) = Format(4.0, "0.000")
        DATA_VALNOTRA160.CH2_High_Signal(3) = Format(20.0, "0.000")
        DATA_VALNOTRA160.CH2_Error_Signal(3) = Format(21.5, "0.000")

        ' All four link panels return to the neutral colour, clearing any switch-position
        ' highlight that ProcessToEditor set.
        PanelLink4.BackColor = System.Drawing.Color.WhiteSmoke
        PanelLink2.BackColor = System.Drawing.Color.WhiteSmoke
        PanelLink3.BackColor = System.Drawing.Color.WhiteSmoke
        PanelLink1.BackColor = System.Drawing.Color.WhiteSmoke

        ' Selects tab index 1, the same tab ProcessToEditor chooses when the version is not &H101.
        TabControl2.SelectTab(1)

        ' ConfigToEditor must run after all the assignments so the controls are refreshed from the
        ' values just written.
        ConfigToEditor()

    End Sub

    ''' <summary>
    ''' Copies live readings from PROCESS_1 into the display labels and the Data_nX fields. For
    ''' version &amp;H101 it also uses processValue(11) to mark which CH2 switch position is set.
    ''' </summary>
    Private Sub ProcessToEditor()

        ' Values 14 and 15 feed only the raw labels. Values 0 to 3, 5 and 8 each feed a label and
        ' a Data_nX field with the same formatted text: one decimal for the first four, three for
        ' the mA readings.
        Raw_RH.Text = Format(PROCESS_1.processValue(14), "0.0")
        Raw_Temp.Text = Format(PROCESS_1.processValue(15), "0.0")

        data_RH.Text = Format(PROCESS_1.processValue(0), "0.0")
        Data_1X = Format(PROCESS_1.processValue(0), "0.0")

        data_Tamb.Text = Format(PROCESS_1.processValue(1), "0.0")
        Data_2X = Format(PROCESS_1.processValue(1), "0.0")

        data_dew_point.Text = Format(PROCESS_1.processValue(2), "0.0")
        Data_3X = Format(PROCESS_1.processValue(2), "0.0")

        data_deltaT.Text = Format(PROCESS_1.processValue(3), "0.0")
        Data_4X = Format(PROCESS_1.processValue(3), "0.0")

        data_ch1_mA.Text = Format(PROCESS_1.processValue(5), "0.000")
        Data_5X = Format(PROCESS_1.processValue(5), "0.000")

        data_ch2_mA.Text = Format(PROCESS_1.processValue(8), "0.000")
        Data_6X = Format(PROCESS_1.processValue(8), "0.000")

        ' Only version &H101 reads the switch position. Any other version shows a plain CH2
        ' heading, clears all panel highlights and selects tab 1.
        If version = &H101 Then

            ' processValue(11) falls into buckets: above 2.2 gives D, strictly between 1.9 and 2.1
            ' gives C, strictly between 0.9 and 1.1 gives B, and anything else gives A. For
            ' example, 2.0 selects TabC, while 1.5 or 2.15 reach the A branch.
            If Convert.ToDouble(PROCESS_1.processValue(11)) > 2.2 Then

                ' In each branch exactly one panel gets the highlight colour (142, 165, 230) and
                ' the other three are set to WhiteSmoke, so the previous highlight is always
                ' cleared.
                PanelLink1.BackColor = System.Drawing.Color.WhiteSmoke
                PanelLink2.BackColor = System.Drawing.Color.WhiteSmoke
                CH2_INFO.Text = "CH2 OUT (SWITCH POSTION D SET)"
                TabControl2.SelectTab(TabD)
                PanelLink3.BackColor = System.Drawing.Color.WhiteSmoke
                PanelLink4.BackColor = System.Drawing.Color.FromArgb(142, 165, 230)

            ElseIf Convert.ToDouble(PROCESS_1.processValue(11)) > 1.9 And Convert.ToDouble(PROCESS_1.processValue(11)) < 2.1 Then

                PanelLink1.BackColor = System.Drawing.Color.WhiteSmoke
                PanelLink2.BackColor = System.Drawing.Color.WhiteSmoke
                CH2_INFO.Text = "CH2 OUT (SWITCH POSTION C SET)"
                TabControl2.SelectTab(TabC)
                PanelLink3.BackColor = System.Drawing.Color.FromArgb(142, 165, 230)
                PanelLink4.BackColor = System.Drawing.Color.WhiteSmoke

            ElseIf Convert.ToDouble(PROCESS_1.processValue(11)) > 0.9 And Convert.ToDouble(PROCESS_1.processValue(11)) < 1.1 Then

                PanelLink1.BackColor = System.Drawing.Color.WhiteSmoke
                TabControl2.SelectTab(TabB)
                CH2_INFO.Text = "CH2 OUT (SWITCH POSTION B SET)"
                PanelLink3.BackColor = System.Drawing.Color.WhiteSmoke
                PanelLink2.BackColor = System.Drawing.Color.FromArgb(142, 165, 230)
                PanelLink4.BackColor = System.Drawing.Color.WhiteSmoke

            Else

                PanelLink4.BackColor = System.Drawing.Color.WhiteSmoke
                TabControl2.SelectTab(TabA)
                CH2_INFO.Text = "CH2 OUT (SWITCH POSTION A SET)"
                PanelLink2.BackColor = System.Drawing.Color.WhiteSmoke
                PanelLink3.BackColor = System.Drawing.Color.WhiteSmoke
                PanelLink1.BackColor = System.Drawing.Color.FromArgb(142, 165, 230)

            End If

        Else

            PanelLink4.BackColor = System.Drawing.Color.WhiteSmoke
            PanelLink2.BackColor = System.Drawing.Color.WhiteSmoke
            PanelLink3.BackColor = System.Drawing.Color.WhiteSmoke
            CH2_INFO.Text = "CH2 OUT"
            TabControl2.SelectTab(1)
            PanelLink1.BackColor = System.Drawing.Color.WhiteSmoke

        End If

    End Sub

    ''' <summary>
    ''' Dispatches the reply in dataInBuff by its second byte. For code &amp;H68 the meaning of the
    ''' data depends on BLOCK_ADDRESS, so BLOCK_ADDRESS must match the request that produced the
    ''' reply before this runs.
    ''' </summary>
    Public Sub DecodeReply()

        Dim datain1 As Byte
        Dim datain2 As Byte
        Dim datain3 As Byte

        datain1 = dataInBuff(0)
        datain2 = dataInBuff(1)

        ' The second byte selects the reply type; the third byte is read only for the codes other
        ' than &H68.
        Select Case datain2

            Case &H68

                Select Case BLOCK_ADDRESS

                    Case 0

                        ' Block 0 carries process readings. DataInBuffer_Process must run before
                        ' ProcessToEditor reads PROCESS_1, or the display would show the previous
                        ' values.
                        DataInBuffer_Process()
                        ProcessToEditor()
                        Me.Cursor = Cursors.Default

                    Case 1

                        ' Block 1 goes through DataInBuffer_To_VALNOTRA160_Data_Array, and the
                        ' editor is refreshed from the record straight after.
                        DataInBuffer_To_VALNOTRA160_Data_Array()
                        ConfigToEditor()
                        ' BLOCK_ADDRESS must drop to 0 before read_data is called. If it stayed 1,
                        ' the next &H68 reply would be parsed as configuration again and would
                        ' start another read.
                        BLOCK_ADDRESS = 0
                        read_data(1, 0, 0, 0, 64, VendorID, ProductID)
                        Me.Cursor = Cursors.Default

                    Case 2

                        ' Block 2 is handed to DataInBuffer_To_Cal_Array with no editor refresh.
                        DataInBuffer_To_Cal_Array()
                        Me.Cursor = Cursors.Default

                    ' Any other BLOCK_ADDRESS value is ignored for this code.
                    Case Else
                End Select

            ' For codes &HFA, &H92, &H97, &H94 and &H95 the third byte is read and compared with
            ' 1, and the shared cleanup at the end is the only lasting effect.
            Case &HFA

                datain3 = dataInBuff(2)

                Select Case BLOCK_ADDRESS

                    Case 1

                        If datain3 = 1 Then

                        Else

                        End If

                    Case Else

                End Select

            Case &H92

                datain3 = dataInBuff(2)

                Select Case BLOCK_ADDRESS

                    Case 0L

                        If datain3 = 1 Then

                        Else

                        End If

                    Case Else

                End Select

            Case &H97

                datain3 = dataInBuff(2)

                Select Case BLOCK_ADDRESS

                    Case 0L

                        If datain3 = 1 Then

                        Else

                        End If

                    Case Else

                End Select

            Case &H94
                datain3 = dataInBuff(2)

                Select Case BLOCK_ADDRESS

                    Case 0L

                        If datain3 = 1 Then

                        Else

                        End If

                    Case Else

                End Select

            Case &H95

                datain3 = dataInBuff(2)

                Select Case BLOCK_ADDRESS

                    Case 0L

                        If datain3 = 1 Then

                        Else

                        End If

                    Case Else

                End Select

            ' Unrecognised reply codes also go straight to the cleanup.
            Case Else

        End Select

        ' USB_Busy is cleared on every path, including unknown codes and blocks. The cursor is
        ' reset here even where a branch has already reset it.
        USB_Busy = False
        Me.Cursor = Cursors.Default

    End Sub

End Class
