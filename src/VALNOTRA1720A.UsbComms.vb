Imports System.IO.Ports
Imports System.Runtime.InteropServices

Partial Public Class VALNOTRA1720A
    Inherits System.Windows.Forms.Form

    '******************************************************
    '* Module where configuration data is stored as      ** 
    '* record types then loaded and saved to the device  **
    '* using standard block read write messages          **
    '******************************************************
    '*******************************************************************************************
    '*   Sets all the data paramters to a known state to avoid data errors if read data block incomplete
    '*******************************************************************************************
    Public Sub DefaultToEditor()
        'this is set if the device is a new version that has added new parameters 
        '
        '
        On Error GoTo handler
        ' Any failing step jumps to handler. The handler clears loading, shows the warning and
        ' resumes at the next statement, so the remaining defaults are still applied but with
        ' loading already False.
        Dim i As Byte
        If DATA_1.unitsString = Nothing Then DATA_1.unitsString = "**"
        If DATA_2.unitsString = Nothing Then DATA_2.unitsString = "**"
        loading = True
        'this is set if the device is a new version that has added new parameters 
        '    '***************************************************
        DATA_1.inputLin(0) = -10000 'input min default
        DATA_1.inputLin(1) = -10000 'input max default - high
        DATA_1.inputLin(2) = 0 'input mode default
        DATA_1.inputLin(3) = 0 'input range default
        DATA_1.inputLin(4) = 100  ' input resolution
        DATA_1.inputLin(5) = 100  ' input resolution
        DATA_1.inputLin(6) = 10000  ' input broken wire low - 0.2.5%
        DATA_1.inputLin(7) = 10000  ' input broken wire high - 0.2.5%
        ' inputLin entries 8 to 43 are cleared after the named defaults, so the array must hold at
        ' least 44 entries.
        For i = 8 To 43
            DATA_1.inputLin(i) = 0
        Next
        DATA_1.inputString = "VALNOTRA1720   "
        DATA_1.tag_number = ""
        DATA_1.unitsString = "**"
        DATA_1.inputValue(0) = -10000  ' min value mA 
        DATA_1.inputValue(1) = 10000  ' max value mA
        DATA_1.inputValue(2) = -10000  'min value V
        DATA_1.inputValue(3) = 10000  'max value V
        '
        '***************************************************
        DATA_1.inputInt(0) = 1 'input on 
        DATA_1.inputInt(1) = 1 'alarm 1 on
        DATA_1.inputInt(2) = 4 'input mode: type K
        DATA_1.inputInt(3) = 0 'input range: -200 to 1372
        '***************************************************
        '
        '************************************************
        '
        DATA_1.outAnaValue(0) = 0 'analogue output low
        DATA_1.outAnaValue(1) = 100 '' analogue output high
        DATA_1.outAnaValue(2) = 21.5 ' default output low value: 2.15mA
        DATA_1.outAnaValue(3) = 12 '  output high value
        DATA_1.outAnaValue(4) = 4 ' failsafe: under range
        DATA_1.outAnaValue(5) = 20 ' failsafe: over range
        DATA_1.outAnaValue(6) = 100000 ' ' analogue response time
        DATA_1.outAnaValue(7) = 0 '' analogue cut off
        ''****************************************************       
        DATA_1.outAnaInt(0) = 0 ' range
        DATA_1.outAnaInt(1) = 0 ' linearistion
        DATA_1.outAnaInt(2) = 0
        DATA_1.outAnaInt(3) = 0
        DATA_1.outAnaInt(4) = 0
        DATA_1.outAnaInt(5) = 0
        DATA_1.outAnaInt(6) = 0
        DATA_1.outAnaInt(7) = 0
        '
        '***************************************************
        '
        For i = 0 To 7
            DATA_1.outTripValue(i) = 0
        Next
        '
        '***************************************************
        '
        For i = 0 To 7
            DATA_1.outTripInt(i) = 0
        Next
        '***************************************************
        ''***************************************************
        '
        For i = 0 To 7
            ' This loop zeroes all eight entries, so mathValue(4) = 10 has to be set after it.
            DATA_1.mathValue(i) = 0
        Next
        '
        '*********************************
        'set output units to be none
        DATA_1.mathValue(4) = 10 'set output units to be none
        'end of setting output units to be none
        '*********************************
        '
        '***************************************************
        '
        For i = 0 To 7
            ' This loop zeroes all eight entries, so the expansionValue defaults below have to
            ' follow it.
            DATA_1.expansionValue(i) = 0
        Next
        '
        'data for units string
        'data for input one resistance
        DATA_1.expansionValue(0) = 0  'can be used as a value to trip 4, however it is not
        '
        'data for input one resistance
        DATA_1.expansionValue(1) = 0  'can be used as a value to trip 4, however it is not
        '
        'data for input two min
        DATA_1.expansionValue(2) = -10000  'can be used as a value to trip 4, however it is not
        '
        'data for input two max
        DATA_1.expansionValue(3) = 10000 'can be used as a value to trip 4, however it is not
        '
        'data for input three min
        DATA_1.expansionValue(4) = -10000  'can be used as a value to trip 4, however it is not
        '
        'data for input three max
        DATA_1.expansionValue(5) = 10000  'can be used as a value to trip 4, however it is not
        '
        DATA_1.expansionValue(6) = 0  'spare
        '
        '
        '   
        '***************************************************
        '
        DATA_1.expantionInt(0) = 0  'can be used as a int to trip 4, however it is not
        '
        DATA_1.expantionInt(1) = 0  'can be used as a int to trip 4, however it is not
        '
        DATA_1.expantionInt(2) = 0  'can be used as a int to trip 4, however it is not
        '
        DATA_1.expantionInt(3) = 0 'can be used as a int to trip 4, however it is not
        '
        DATA_1.expantionInt(4) = 1 'indicates set to C
        '
        DATA_1.expantionInt(5) = 0  'can be used as a int to trip 4, however it is not
        '
        DATA_1.expantionInt(6) = 0  'can be used as a int to trip 4, however it is not
        '
        DATA_1.expantionInt(7) = 0
        '
        'repeat for data channel 2  ******************************************************************************************
        DATA_2.inputLin(0) = -10000 'input min default
        DATA_2.inputLin(1) = -10000 'input max default - high
        DATA_2.inputLin(2) = 0 'input mode default
        DATA_2.inputLin(3) = 0 'input range default
        DATA_2.inputLin(4) = 100  ' input resolution
        DATA_2.inputLin(5) = 100  ' input resolution
        DATA_2.inputLin(6) = 10000  ' input broken wire low - 0.2.5%
        DATA_2.inputLin(7) = 10000  ' input broken wire high - 0.2.5%
        For i = 8 To 43
            DATA_2.inputLin(i) = 0
        Next
        ' This default is one space shorter than channel 1's inputString.
        DATA_2.inputString = "VALNOTRA1720  "
        DATA_2.tag_number = ""
        DATA_2.unitsString = "**"
        DATA_2.inputValue(0) = -10000  ' min value mA 
        DATA_2.inputValue(1) = 10000  ' max value mA
        DATA_2.inputValue(2) = -10000  'min value V
        DATA_2.inputValue(3) = 10000  'max value V
        DATA_2.inputInt(0) = 1 'input on 
        DATA_2.inputInt(1) = 1 'alarm 1 on
        DATA_2.inputInt(2) = 4 'input mode: type K
        ' Channel 2's range default is 4, while channel 1's is 0.
        DATA_2.inputInt(3) = 4 'input range
        '************************************************
        '
        DATA_2.outAnaValue(0) = 0 'analogue output low
        DATA_2.outAnaValue(1) = 100 '' analogue output high
        DATA_2.outAnaValue(2) = 21.5 ' default output low value
        DATA_2.outAnaValue(3) = 12 '  output high value
        DATA_2.outAnaValue(4) = 4 ' failsafe: under range
        DATA_2.outAnaValue(5) = 20 ' failsafe: over range
        DATA_2.outAnaValue(6) = 100000 ' ' analogue response time
        DATA_2.outAnaValue(7) = 0 '' analogue cut off
        ''****************************************************       
        DATA_2.outAnaInt(0) = 0 ' range
        ' Unlike channel 1, outAnaInt(1) and outAnaInt(2) default to 1 here.
        DATA_2.outAnaInt(1) = 1 ' linearistion
        DATA_2.outAnaInt(2) = 1
        DATA_2.outAnaInt(3) = 0
        DATA_2.outAnaInt(4) = 0
        DATA_2.outAnaInt(5) = 0
        DATA_2.outAnaInt(6) = 0
        DATA_2.outAnaInt(7) = 0
        '
        '***************************************************
        '
        For i = 0 To 7
            DATA_2.outTripValue(i) = 0
        Next
        '
        '***************************************************
        '
        For i = 0 To 7
            DATA_2.outTripInt(i) = 0
        Next
        '***************************************************
        ''***************************************************
        '
        For i = 0 To 7
            DATA_2.mathValue(i) = 0
        Next
        '
        '*********************************
        'set output units to be none
        DATA_2.mathValue(4) = 10 'set output units to be none
        'end of setting output units to be none
        '*********************************
        '
        '***************************************************
        '
        For i = 0 To 7
            DATA_2.expansionValue(i) = 0
        Next
        '
        'data for units string
        'data for input one resistance
        DATA_2.expansionValue(0) = 0  'can be used as a value to trip 4, however it is not
        '
        'data for input one resistance
        DATA_2.expansionValue(1) = 0  'can be used as a value to trip 4, however it is not
        '
        'data for input two min
        DATA_2.expansionValue(2) = -10000  'can be used as a value to trip 4, however it is not
        '
        'data for input two max
        DATA_2.expansionValue(3) = 10000 'can be used as a value to trip 4, however it is not
        '
        'data for input three min
        DATA_2.expansionValue(4) = -10000  'can be used as a value to trip 4, however it is not
        '
        'data for input three max
        DATA_2.expansionValue(5) = 10000  'can be used as a value to trip 4, however it is not
        '
        DATA_2.expansionValue(6) = 0  'spare
        '
        '   
        '***************************************************
        '
        DATA_2.expantionInt(0) = 0  'can be used as a int to trip 4, however it is not
        '
        DATA_2.expantionInt(1) = 0  'can be used as a int to trip 4, however it is not
        '
        DATA_2.expantionInt(2) = 0  'can be used as a int to trip 4, however it is not
        '
        DATA_2.expantionInt(3) = 0 'can be used as a int to trip 4, however it is not
        '
        DATA_2.expantionInt(4) = 1 'indicates set to C
        '
        DATA_2.expantionInt(5) = 0  'can be used as a int to trip 4, however it is not
        '
        DATA_2.expantionInt(6) = 0  'can be used as a int to trip 4, however it is not
        '
        DATA_2.expantionInt(7) = 0
        'end of second data channel ******************************************
        '
        loading = True
        'default set to either J, K or R types and the device must be set  up correctly
        '
        cboRtdSelect_1.SelectedIndex = 0
        cboRtdSelect_2.SelectedIndex = 0
        cboTcSelect_1.SelectedIndex = 0
        cboTCSelect_2.SelectedIndex = 0

        '
        loading = False
        '
        input_units1 = "°C"
        ' Both channels start in °C, matching expantionInt(4) = 1 above. These units are appended
        ' to the live sensor readings.
        input_units2 = "°C"
        '
        configure_for_input_type(1)
        configure_for_input_type(2)
        '
        update_output_range(1)
        update_output_range(2)
        '
        ConfigToEditor(1)
        ConfigToEditor(2)
        '
        loading = False
        '
        Draw_X_Y_Grid1()
        'First get grid 1
        Draw_X_Y_Grid2()

        'second draw grid 2
        Exit Sub
handler:
        loading = False
        ToolStripWarning.Visible = True
        Resume Next
    End Sub
    '***********************************************************************
    ' displays all process variables to the screen if the device is powered 

    '*************************************************************************
    Private Sub ProcessToEditor()
        ' tests to see if the VALNOTRA1720A is powered, if not will strat a timer to look at the status with out actually polling the device       
        If process_1.processValue(8) > 0 Then
            'step 1 displays all display items in the winform here,
            If process_1.processValue(10) > 0.1 Then
                ' A processValue(10) above 0.1 is the fixed-output flag. While it is set, the
                ' sensor and input fields show a warning instead of a reading and the output
                ' profile is blanked.
                Sensor_1.Text = "!! Fixed Output"
            Else
                Sensor_1.Text = Format(process_1.processValue(1), "0.00") & input_units1
            End If

            Data_1X = Format(process_1.processValue(1), "0.00")
            'test to see if fixed output, if not enter normal data
            If process_1.processValue(10) > 0.1 Then
                profile_in_1.Text = "!! Fixed Output"
            ElseIf process_1.processValue(3) > 0.1 Then
                ' When processValue(3) is above 0.1 the input value is still shown, but with an
                ' !Err prefix.
                profile_in_1.Text = "!Err " & Format(process_1.processValue(5), "0.00")
            Else
                profile_in_1.Text = Format(process_1.processValue(5), "0.00")
            End If
            'enters the 100% scale value
            Data_2X = Format(process_1.processValue(5), "0.00")
            'test to see if fixed output, if not enter normal data
            If process_1.processValue(10) > 0.1 Then
                Profile_out_1.Text = ""
            Else
                Profile_out_1.Text = Format(process_1.processValue(6), "0.00") & " " & DATA_1.unitsString
            End If
            'value of scaled output value
            PV_Out_1.Text = Format(process_1.processValue(11), "0.00")
            Data_3X = Format(process_1.processValue(11), "0.00")
            '
            Data_4X = Format(process_1.processValue(6), "0.00")
            'value of analoguie output in mA or V 
            'TEST TO SEE IF mA OR V
            If DATA_1.outAnaInt(0) = 0 Then
                ' The clamp writes back into process_1, so Data_5X below also holds the clamped
                ' value. The limit is 21.5 mA when outAnaInt(0) = 0 and 10.5 V otherwise.
                If process_1.processValue(9) > 21.5 Then process_1.processValue(9) = 21.5
                SignalOut_1.Text = Format(process_1.processValue(9), "0.000") & " mA"
            Else
                If process_1.processValue(9) > 10.5 Then process_1.processValue(9) = 10.5
                SignalOut_1.Text = Format(process_1.processValue(9), "0.000") & " V"
            End If
            'enter data into data array
            Data_5X = Format(process_1.processValue(9), "0.000")
            'enter cj value
            lblCH1_CJ.Text = Format(process_1.processValue(2), "0.0") & " °C"
            'step 1 displays all display items in the winform here,
            If process_2.processValue(10) > 0.1 Then
                Sensor_2.Text = "!! Fixed Output"
            Else
                Sensor_2.Text = Format(process_2.processValue(1), "0.00") & input_units2
            End If
            'enter data into data file
            Data_6X = Format(process_2.processValue(1), "0.0")
            'test to see if fixed output, if not enter normal data
            If process_2.processValue(10) > 0.1 Then
                profile_in_2.Text = "!! Fixed Output"
            ElseIf process_2.processValue(3) > 0.1 Then
                profile_in_2.Text = "!Err " & Format(process_2.processValue(5), "0.00")
            Else
                profile_in_2.Text = Format(process_2.processValue(5), "0.00")
            End If
            'enter data into array
            Data_7X = Format(process_2.processValue(5), "0.00")
            'test to see if fixed output, if not enter normal data
            If process_2.processValue(10) > 0.1 Then
                Profile_out_2.Text = ""
            Else
                Profile_out_2.Text = Format(process_2.processValue(6), "0.00") & " " & DATA_2.unitsString
            End If
            PV_Out_2.Text = Format(process_2.processValue(11), "0.00")
            'enter data into array
            Data_8X = Format(process_2.processValue(11), "0.00")
            '
            Data_9X = Format(process_2.processValue(6), "0.00")
            'value of analoguie output in mA or V 
            'TEST TO SEE IF mA OR V
            'enter data into array
            If DATA_2.outAnaInt(0) = 0 Then
                ' As for channel 1, the clamp also changes the value later stored in Data_10X.
                If process_2.processValue(9) > 21.5 Then process_2.processValue(9) = 21.5
                SignalOut_2.Text = Format(process_2.processValue(9), "0.000") & " mA"
            Else
                If process_2.processValue(9) > 10.5 Then process_2.processValue(9) = 10.5
                SignalOut_2.Text = Format(process_2.processValue(9), "0.000") & " V"
            End If
            'enter data into array
            Data_10X = Format(process_2.processValue(9), "0.000")

            'enter cj value
            lblCH2_CJ.Text = Format(process_2.processValue(2), "0.0") & " °C"
            ' Timer6 is stopped only when a powered reply has been displayed.
            Timer6.Enabled = False
            lblDevicePowered.Image = My.Resources.power26
        Else
            ' Reached when processValue(8) is not above 0. No values are updated here, and Timer6
            ' runs at 300 ms.
            Timer6.Enabled = True
            Timer6.Interval = 300

        End If
    End Sub


    ''' <summary>
    ''' Moves the read/write sequence on one step for each checked reply. The step is chosen by
    ''' read_switch, the first two reply bytes and BLOCK_ADDRESS.
    ''' </summary>
    Public Sub DecodeReply()
        Dim first_byte, second_byte, third_byte As Byte
        Dim result As Integer
        first_byte = dataInBuff(0)
        second_byte = dataInBuff(1)
        ' read_switch marks the reply to the 4-byte switch read. It is cleared first, so the block
        ' reads started below are decoded as data and not as another switch reply.
        If read_switch > 0 Then
            Dim temp As Byte
            read_switch = 0
            'check correct configuration Switch position
            temp = ByteArrays.TransferByteArray2twoByteInterger(4, dataInBuff) + 1
            If preset = temp Then

            Else
                'i temp switch has changed, a dialogue box needs t obe activated to warn tha kuser
                'that the switch poisiton has changed
                result = MsgBox("The position of the Configuration Switch may have changed, proceed with Configuration " & Convert.ToString(temp), Microsoft.VisualBasic.MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Switch position")
                If result = DialogResult.No Then
                    MessageBox.Show("Please ensure the Configuration switch is set to the required setting (1 to 8)")
                    ' Answering No leaves preset unchanged. Because read_switch is already
                    ' cleared, no block read or write is started.
                    Exit Sub
                Else
                    preset = temp
                    SelectedPreset.Text = "Switch Position " & Convert.ToString(preset)
                    SelectedPreset.Image = pb(preset - 1)
                End If
            End If
            'at thus point begin reading configuration data

            If BLOCK_ADDRESS = 0 Then ' read everything but the cal area, this just reads the switch position
                BLOCK_ADDRESS = 1
                read_data(1, 0, 1, 2, 0, VendorID, ProductID)
            ElseIf BLOCK_ADDRESS = 1 Then
                read_data(1, 0, 1, 2, 0, VendorID, ProductID)

            ElseIf BLOCK_ADDRESS = 2 Then
                read_data(1, 0, 2, 2, 0, VendorID, ProductID)
            Else
                'write to the device 
                BLOCK_ADDRESS = 1
                write_config(1, VendorID, ProductID)
                Delay(0.2)

                Me.Cursor = Cursors.Default
            End If
            Exit Sub
        End If

        ' Replies to read_data(1, ...) are handled under first byte 0 and replies to read_data(2,
        ' ...) under first byte 1. Each first-byte-0 branch therefore requests the matching
        ' channel 2 block, and the first-byte-1 branch completes the step.
        If first_byte = &H0 Then
            '*******************************************
            'first byte = 0 is a read request
            '*********************************************
            If second_byte = &H68 Then
                '***********************************
                'second byte 68 hex is a request only read number - take 4 bytes which are the data
                '*******************************************
                If BLOCK_ADDRESS = 0 Then
                    '**********************************
                    DataInBuffer_To_Process_Array(1)
                    'code to receive process variables
                    read_data(2, 0, 0, 0, 48, VendorID, ProductID)
                    ToolStripWarning.Visible = False
                    '******************************************************************
                ElseIf BLOCK_ADDRESS = 1 Then
                    ' A 0 at byte 212 of the channel 1 configuration reply marks a basic
                    ' configuration.
                    If dataInBuff(212) = 0 Then
                        'old style configuration
                        result = MsgBox("VALNOTRA1720 set with Basic configuration, do you want to change to advanced config ? Enter Yes to proceed or No to abort", Microsoft.VisualBasic.MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Device Configuration")
                        If result = DialogResult.No Then
                            MessageBox.Show("Please close this form and select VALNOTRA1720 Basic Configuration form")
                            Exit Sub
                        End If
                        Me.Cursor = Cursors.WaitCursor
                        'Code Setup to convert configuration form
                        DefaultToEditor()
                        'old calibratio enditreted then write new full record
                        'initilise usb communication setup
                        USB_Timeout()
                        Active_operation = True
                        USB_Busy = True
                        'enable comport data transfer
                        initiliseUsbTimeout()

                        BLOCK_ADDRESS = 3
                        EditorToConfig(1)
                        EditorToConfig(2)

                        ' define request to write to block three to device
                        BLOCK_ADDRESS = 1
                        write_config(1, VendorID, ProductID)
                        Me.Cursor = Cursors.Default
                        ToolStripWarning.Visible = False
                    Else
                        ''''''''''''''''''''''
                        DataInBuffer_To_Data_Array(1)
                        'challen 2
                        read_data(2, 0, 1, 2, 0, VendorID, ProductID)

                    End If

                    'code to receive the configuration data from the device
                Else
                    DataInBuffer_To_Cal_Array(1)
                    read_data(2, 0, 2, 2, 0, VendorID, ProductID)
                    'code to receive calibration data from device
                End If
            ElseIf second_byte = &HFA Then
                'read string command
                third_byte = dataInBuff(2)
                If BLOCK_ADDRESS = 1 Then
                    If third_byte = 1 Then
                        ' An acknowledgement of the channel 1 write with third byte 1 starts the
                        ' channel 2 write. Any other value ends the sequence here.
                        write_config(2, VendorID, ProductID)
                    Else
                        ' error in return
                    End If


                End If
            ElseIf second_byte = &H92 Then
                'get serial number
                third_byte = dataInBuff(2)
                If BLOCK_ADDRESS = 0 Then
                    If third_byte = 1 Then
                        'code to get serial number string and temp cal string - not active for advanced type 1 dll communication
                    Else
                    End If

                End If
            ElseIf second_byte = &H97 Then
                'get int type communication
                third_byte = dataInBuff(2)
                If BLOCK_ADDRESS = 0 Then
                    If third_byte = 1 Then
                        'code to read cal int area - normally not needed outside callibration lab
                    Else
                    End If

                End If

            End If

        ElseIf first_byte = &H1 Then
            If second_byte = &H68 Then
                'process variables returned, 
                If BLOCK_ADDRESS = 0 Then
                    DataInBuffer_To_Process_Array(2)
                    ProcessToEditor()
                    Me.Cursor = Cursors.Default
                ElseIf BLOCK_ADDRESS = 1 Then
                    '******************************************************************
                    'received configuration data - send to monitor
                    DataInBuffer_To_Data_Array(2)
                    ConfigToEditor(1)
                    ConfigToEditor(2)
                    ' Once both channels of configuration are in the editor, the sequence moves on
                    ' to the process read. A configuration read therefore always ends with a
                    ' process refresh.
                    BLOCK_ADDRESS = 0
                    read_data(1, 0, 0, 0, 48, VendorID, ProductID)

                    Me.Cursor = Cursors.Default
                ElseIf BLOCK_ADDRESS = 2 Then
                    'receive cal array
                    DataInBuffer_To_Cal_Array(2)
                Else
                    USB_Busy = False
                    Me.Cursor = Cursors.Default
                End If

            ElseIf second_byte = &HFA Then
                'read string command
                third_byte = dataInBuff(2)
                If BLOCK_ADDRESS = 1 Then
                    If third_byte = 1 Then
                        Me.Cursor = Cursors.Default
                    Else
                        'error
                        USB_Busy = False
                        Me.Cursor = Cursors.Default
                    End If

                End If
            End If
            ' Every first-byte-1 reply clears USB_Busy and restores the cursor, whichever branch
            ' handled it.
            USB_Busy = False
            Me.Cursor = Cursors.Default
        End If

    End Sub
    Public Sub OnPlugged(ByVal pHandle As Integer)
        Dim dt As DateTime = DateTime.Now
        'on initial pluging into the sewrial port, then the device is work being assumed to have already been storeed

        If (HIDDLLInterface.hidGetVendorID(pHandle) = VendorID And HIDDLLInterface.hidGetProductID(pHandle) = ProductID) Then
            ' The plugged device is the one we initialised before
            Threading.Thread.Sleep(200) ' waiting 0.2 seconds to make sure the driver is ready on the pc
            ' The controls are enabled as soon as the IDs match, before the user chooses whether
            ' to read.
            Write.Enabled = True
            Write.Visible = True
            Read.Enabled = True
            Read.Visible = True
            User_default.Visible = True
            User_default.Enabled = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Enabled = True
            ToolStripButtonScan.Visible = True
            CH2Data.Visible = True
            CH1Data.Visible = True
            File.Visible = True

            ConnectedTodevice = True
            Dim message As String = MsgBox("Device connecting, do you wish to read the device into the configuration form?", Microsoft.VisualBasic.MsgBoxStyle.Question + MsgBoxStyle.YesNo, "New Device Has Connected")
            ' Answering No leaves the device connected and the controls enabled but the editor
            ' unread, and the warning stays shown.
            If message = DialogResult.No Then
                MessageBox.Show("Device connected but not read")
                ToolStripWarning.Visible = True
                Exit Sub
            End If
            ' A read is started only when no transfer is marked busy.
            If USB_Busy = False Then
                USB_Busy = True
                initiliseUsbTimeout()
                BLOCK_ADDRESS = 1
                ' read_switch makes the first reply a switch check, and BLOCK_ADDRESS 1 makes the
                ' configuration read follow it.
                read_switch = 1
                'read device configuration switch
                read_data(1, 0, 3, 0, 4, VendorID, ProductID) 'returns the address read requested fromatand number of bytes
                Delay(0.2)
            Else
                'device is active
                USB_Busy = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Timer1 starts at 1 s, and every tick clears USB_Busy. A transfer whose reply never arrives
    ''' therefore cannot leave the form busy.
    ''' </summary>
    Public Sub initiliseUsbTimeout()
        'usb comms is set with a timeout timer so the configuration program does not hang if there is a problem with usb coms.
        Timer1.Enabled = True
        Timer1.Interval = 1000
        USB_Busy = True
    End Sub
    Public Sub OnRead(ByVal pHandle As Integer)

        ' Typically, in the application when the USB device is connected to the pc
        ' There are 4 scanarios that the software should be able to handle.

        ' 9 - The board has requested the pc read again
        ' E - An unexpected error has occured, all previous settings have normally been erased, connection has failed.
        ' A - The command set by the software has been successfully implemented within the board

        On Error GoTo err
        ' Read the data byte array from the hid dll
        If (dataReceived < 558 And messageToRead = False) Then
            HIDDLLInterface.hidRead(pHandle, BufferIn(0))
            Dim intIndex As Int16
            ' Each HID report adds its bytes 2 to 63, which is 62 bytes, so nine reports fill the
            ' 558-byte reply exactly: 9 × 62 = 558. Bytes 0 and 1 of every report are never
            ' copied.
            For intIndex = 2 To 63
                'begins to assemble each 64 byte message sent up over USB.
                dataInBuff(dataReceived) = BufferIn(intIndex)
                'increments data received to calculate when it has reach the 558 byte mark thus starts the decoding process 
                dataReceived = dataReceived + 1
            Next
        Else
            Exit Sub
        End If
        'checks to see if this 64 byte message is the last one in the series
        If dataReceived = 558 Then
            'checks received data for 550 bytes and CRC value
            'checks whether the first message from the device is a process array 
            Dim CRC_2B_Int As Int64 = crc.Generate_CRC(dataInBuff, 0, 199)
            Dim CRC_2B_Ext As Int64 = dataInBuff(551) * 256 + dataInBuff(552)
            '
            If CRC_2B_Int = CRC_2B_Ext Then
            Else
                'if the message is a process array message and fails CRC
                Exit Sub
            End If
            '
            CRC_2B_Int = crc.Generate_CRC(dataInBuff, 200, 399)
            CRC_2B_Ext = dataInBuff(553) * 256 + dataInBuff(554)
            '
            If CRC_2B_Int = CRC_2B_Ext Then
            Else
                'if the message is a process array message and fails CRC
                Exit Sub
            End If
            '
            CRC_2B_Int = crc.Generate_CRC(dataInBuff, 400, 549)
            CRC_2B_Ext = dataInBuff(555) * 256 + dataInBuff(556)
            '
            If CRC_2B_Int = CRC_2B_Ext Then
            Else
                'if the message is a process array message and fails CRC
                Exit Sub
            End If
            'Decodes the various message.
            messageToRead = True

            ' BLOCK_ADDRESS routes a checked reply. Below 5 it goes to DecodeReply, 5 to 98 goes
            ' to the preset buffer, and 99 or more goes to the next device write block.
            If BLOCK_ADDRESS < 5 Then
                ' if the message is less than 5 its one off the normal read messages and the process message has come back
                ' if its not less than 5 then it is in the block of preset configuration data between 5 and 98
                DecodeReply()
            Else
                ' if the message  is more than 5 then its in the block where multiple preset messages are being written.
                'to the config file for saving and user defaulting
                If BLOCK_ADDRESS < 99 Then
                    read_all_preset_data_to_preset_buffer()

                Else
                    next_device_write_block()
                End If
            End If
        End If
        Exit Sub
' Any error while reading or decoding lands here. Only the cursor is restored; dataReceived and
' messageToRead keep whatever values they had reached.
err:
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Timer1_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Disposed

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'if timer has ticked then read_block is reset and writebooll is unset thys temrinating writing attemprts.
        'sets each data block to be read with a path time variable.
        USB_Busy = False
        ' The timer keeps running at 300 ms after its first tick, and each tick swaps the warning
        ' icon.
        Timer1.Enabled = True
        Timer1.Interval = 300
        If syncicon = True Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        syncicon = Not syncicon

    End Sub

    Public Sub OnUnplugged(ByVal pHandle As Integer)
        If Not ((HIDDLLInterface.hidGetVendorID(pHandle) = VendorID) And (HIDDLLInterface.hidGetProductID(pHandle) = ProductID)) Then Exit Sub
        Dim dt As DateTime = DateTime.Now
        ' Read notification is switched off for the handle found by the fixed IDs 8263 and 2191.
        ' OnChanged switches it back on for the same IDs.
        HIDDLLInterface.hidSetReadNotify(HIDDLLInterface.hidGetHandle(8263, 2191), False)
        ConnectedTodevice = False
        ' Write, Read and User_default stay visible but disabled, while the process, scan and
        ' channel data controls are hidden.
        Write.Enabled = False
        Write.Visible = True
        Read.Enabled = False
        Read.Visible = True
        User_default.Visible = True
        User_default.Enabled = False
        ToolStripButtonScan.Visible = False
        File.Visible = True
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        CH2Data.Visible = False
        CH1Data.Visible = False

        ToolStripWarning.Visible = True
    End Sub
    Public Sub OnChanged()

        'since both Plugged and Unplugged events was handled,we don't really need this event.
        'However, if you wish to handle it, below is the way to do.

        Dim pHandle As Integer
        ' These are the same fixed IDs that OnUnplugged uses to switch notification off.
        pHandle = HIDDLLInterface.hidGetHandle(8263, 2191)
        HIDDLLInterface.hidSetReadNotify(HIDDLLInterface.hidGetHandle(8263, 2191), True)
    End Sub

    Private Sub ToolStripRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Read.Click
        'code ensures any mask changes are evaluated before read occurs
        txtTagNumber1.Focus()
        'setting .BLOCK_ADDRESS = 1 to switch to  timer_reset_time when reading is complete

        Me.Cursor = Cursors.WaitCursor

        'initilise usb communication setup
        USB_Timeout()
        Active_operation = True
        USB_Busy = True
        'enable comport data transfer
        initiliseUsbTimeout()
        'Put all type labels to dormant

        SignalOut_1.Text = " "
        SignalOut_2.Text = " "
        Sensor_1.Text = " "
        Sensor_2.Text = " "
        ' BLOCK_ADDRESS 1 together with read_switch 1 makes the switch reply start the channel 1
        ' configuration read.
        BLOCK_ADDRESS = 1
        'Readimg the configuration switch first reads the configuration switch
        'to one to refline the request
        read_switch = 1
        read_data(1, 0, 3, 0, 4, VendorID, ProductID) 'returns the address read requested fromatand number of bytes
        Delay(0.2)
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = False
    End Sub
    Private Sub ToolStripWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Write.Click
        'need to stop the config changing form data when sending it to the device as it will raise soome 
        'code issues within the device

        Me.Cursor = Cursors.WaitCursor
        ' Moving focus away commits a pending masked edit before EditorToConfig reads the
        ' controls.
        txtTagNumber1.Focus()
        'setting .BLOCK_ADDRESS = 1 to switch to  timer_reset_time when reading is complete
        USB_Timeout()
        USB_Busy = True
        'enable comport data transfer
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 1
        EditorToConfig(1)
        EditorToConfig(2)
        ' This is set to 3 only after EditorToConfig has run. The switch reply then starts
        ' write_config(1) instead of a read.
        BLOCK_ADDRESS = 3

        'converts first device (ch1) and then device ch2 to a data file.

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'read write form data to arrays
        'config write to device
        read_switch = 1
        read_data(1, 0, 3, 0, 4, VendorID, ProductID)
        Me.Cursor = Cursors.Default
        ' write_data leaves dataReceived at 0 only once the whole request has gone out; when it
        ' has not, read_data has already said the communication failed.
        If dataReceived = 0 Then
            ToolStripWarning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click
        'code ensures any mask changes are evaluated before read occurs

        Me.Cursor = Cursors.WaitCursor

        'clears all process variables

        'initilise usb communication setup
        USB_Timeout()
        USB_Busy = True
        'enable comport data transfer
        initiliseUsbTimeout()
        Me.Cursor = Cursors.WaitCursor
        SignalOut_1.Text = " "
        SignalOut_2.Text = " "
        lblCH1_CJ.Text = ""
        lblCH2_CJ.Text = ""
        profile_in_1.Text = " "
        profile_in_2.Text = " "
        Profile_out_1.Text = " "
        Profile_out_2.Text = " "
        Sensor_1.Text = " "
        Sensor_2.Text = " "
        PV_Out_1.Text = ""
        PV_Out_2.Text = ""
        ' With BLOCK_ADDRESS 0, the switch check is still followed by both configuration blocks
        ' before the process values are read.
        BLOCK_ADDRESS = 0

        'Readimg the configuration switch first reads the configuration switch
        'to one to refline the request
        read_switch = 1
        read_data(1, 0, 3, 0, 4, VendorID, ProductID) 'returns the address read requested fromatand number of bytes
        Delay(0.2)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Stores the sensor chosen for the channel (expantionInt(1) RTD, expantionInt(2) thermocouple)
    ''' and the units of its reading: °C, mV for the mV thermocouple entry, % for slide wire.
    ''' </summary>
    Public Sub configure_for_input_type(ByVal channel As Byte)
        Dim data As CONFIGURATION = If(channel = 1, DATA_1, DATA_2)
        Dim tc As Integer = If(channel = 1, cboTcSelect_1, cboTCSelect_2).SelectedIndex
        data.expantionInt(1) = If(channel = 1, CboRtdSelect_1, cboRtdSelect_2).SelectedIndex
        data.expantionInt(2) = tc
        Dim units As String = If(data.expantionInt(0) = 2, "%", If(data.expantionInt(0) = 1 And tc = TcLow.Length - 1, "mV", "°C"))
        If channel = 1 Then input_units1 = units Else input_units2 = units
    End Sub

    ''' <summary>
    ''' Limits the channel's process output scale to the range of its output source: profile A is
    ''' made from the inputs by cboProfileASource, profile B by cboProfileBSource, each input ranging
    ''' over its linearisation table.
    ''' </summary>
    Public Sub update_output_range(ByVal channel As Byte)
        Dim low1 As Decimal = VALNOTRA1750_min_process_1(DATA_1.inputInt(2))
        Dim high1 As Decimal = VALNOTRA1750_max_process_1(DATA_1.inputInt(2))
        Dim low2 As Decimal = VALNOTRA1750_min_process_2(DATA_2.inputInt(2))
        Dim high2 As Decimal = VALNOTRA1750_max_process_2(DATA_2.inputInt(2))
        output_limits(DATA_1.outAnaInt(1), low1, high1, low2, high2)
        Dim lowA As Decimal = min_maths, highA As Decimal = max_maths
        output_limits(DATA_2.outAnaInt(1), low1, high1, low2, high2)
        output_limits(If(channel = 1, DATA_1, DATA_2).outAnaInt(2), lowA, highA, min_maths, max_maths)
        For Each c As NumericUpDown In If(channel = 1, {ProcessOut1degClow, ProcessOut1degChigh}, {ProcessOut2DegCLow, ProcessOut2degChigh})
            c.Minimum = min_maths
            c.Maximum = max_maths
        Next
    End Sub

    Sub Draw_X_Y_Grid1()
        Draw_X_Y_Grid(DataGridChannel1, DATA_1, input_units1)
    End Sub

    Sub Draw_X_Y_Grid2()
        Draw_X_Y_Grid(DataGridChannel2, DATA_2, input_units2)
    End Sub

    ''' <summary>
    ''' Shows the channel's linearisation table: inputInt(2) rows of (input, process) pairs from inputLin.
    ''' </summary>
    Private Sub Draw_X_Y_Grid(ByVal grid As DataGridView, ByVal data As CONFIGURATION, ByVal units As String)
        If loading Then Exit Sub
        Dim dt As New DataTable()
        dt.Columns.Add(units, GetType(Decimal))
        dt.Columns.Add("(" + data.unitsString + ")", GetType(Decimal))
        For i As Integer = 0 To data.inputInt(2) - 1
            dt.Rows.Add(data.inputLin(i * 2), data.inputLin(i * 2 + 1))
        Next
        grid.DataSource = dt
    End Sub

    ' °C range of each entry of the thermocouple list (K T J N E R S L B C D G U, mV last) and RTD list.
    Private Shared ReadOnly TcLow As Decimal() = {-200, -200, -200, -180, -200, -10, -10, -100, 0, 0, 0, 0, 0, -10000}
    Private Shared ReadOnly TcHigh As Decimal() = {1370, 400, 1200, 1300, 1000, 1760, 1760, 600, 1600, 2315, 2315, 2315, 600, 10000}
    Private Shared ReadOnly RtdLow As Decimal() = {-200, -200, -200, -260, -60, -80, -100, -50}
    Private Shared ReadOnly RtdHigh As Decimal() = {850, 630, 630, 960, 180, 260, 260, 180}

    ''' <summary>
    ''' Range of a source combining a (low, high) and b (low, high), for the source lists: 0 a, 1 b,
    ''' 2 a + b, 3 average, 4 a - b, 5 unsigned a - b, others (highest, lowest, fail-over) either.
    ''' The result is left in min_maths and max_maths.
    ''' </summary>
    Private Sub output_limits(ByVal source As Integer, ByVal alow As Decimal, ByVal ahigh As Decimal, ByVal blow As Decimal, ByVal bhigh As Decimal)
        Select Case source
            Case 0 : Limit = {alow, ahigh, alow, ahigh}
            Case 1 : Limit = {blow, bhigh, blow, bhigh}
            Case 2 : Limit = {alow + blow, ahigh + bhigh, alow + blow, ahigh + bhigh}
            Case 3 : Limit = {(alow + blow) / 2, (ahigh + bhigh) / 2, (alow + blow) / 2, (ahigh + bhigh) / 2}
            Case 4 : Limit = {alow - bhigh, ahigh - blow, alow - bhigh, ahigh - blow}
            Case 5 : Limit = {0, Math.Abs(alow - bhigh), Math.Abs(ahigh - blow), 0}
            Case Else : Limit = {alow, ahigh, blow, bhigh}
        End Select
        sort_limits()
    End Sub

    ''' <summary>
    ''' Copies a calibration reply (sixteen input and sixteen output floats from byte 4) into CAL_1 or
    ''' CAL_2, and its 128 raw bytes into cal_hex_buffer (channel 2 after channel 1).
    ''' </summary>
    Public Sub DataInBuffer_To_Cal_Array(ByVal channel As Byte)
        On Error GoTo err1
        Dim cal As CALIBRATION = If(channel = 1, CAL_1, CAL_2)
        For idx As Integer = 0 To 15
            cal.CalValue(idx) = TransferByteArray2Float((idx * 4) + 4, dataInBuff)
            cal.expCalvalue(idx) = TransferByteArray2Float((idx * 4) + 68, dataInBuff)
        Next
        For idx As Integer = 0 To 127
            cal_hex_buffer(idx + (channel - 1) * 128) = dataInBuff(idx + 4)
        Next
        Exit Sub
err1:
        MessageBox.Show("error reading calibration")
    End Sub

    ''' <summary>
    ''' Reply to a preset read (BLOCK_ADDRESS 5 upward is the device block read): its 512 bytes go to
    ''' preset_buffer, channel 1 then channel 2 of each block, and the next read is sent until the
    ''' buffer is full.
    ''' </summary>
    Private Sub read_all_preset_data_to_preset_buffer()
        Dim start As Integer = ((BLOCK_ADDRESS - 5) * 2 + dataInBuff(0)) * 512
        If start < 0 Or start + 511 > preset_buffer.GetUpperBound(0) Then Exit Sub
        Array.Copy(dataInBuff, 4, preset_buffer, start, 512)
        If dataInBuff(0) = 0 Then
            read_data(2, 0, CByte(BLOCK_ADDRESS), 2, 0, VendorID, ProductID)
        ElseIf start + 1023 <= preset_buffer.GetUpperBound(0) Then
            BLOCK_ADDRESS = BLOCK_ADDRESS + 1
            read_data(1, 0, CByte(BLOCK_ADDRESS), 2, 0, VendorID, ProductID)
        Else
            BLOCK_ADDRESS = 0
            USB_Busy = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Acknowledge of a preset write (BLOCK_ADDRESS 99 upward writes device block BLOCK_ADDRESS - 94,
    ''' the block read_all_preset_data_to_preset_buffer reads as 5 upward): sends the next 512 bytes of
    ''' preset_buffer, channel 2 after channel 1, until the buffer is written.
    ''' </summary>
    Private Sub next_device_write_block()
        Dim channel As Byte = CByte(2 - dataInBuff(0))
        If channel = 1 Then BLOCK_ADDRESS = BLOCK_ADDRESS + 1
        Dim start As Integer = ((BLOCK_ADDRESS - 99) * 2 + channel - 1) * 512
        If start + 511 > preset_buffer.GetUpperBound(0) Then
            BLOCK_ADDRESS = 0
            USB_Busy = False
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Array.Copy(preset_buffer, start, dataOutBuff, 7, 512)
        write_device_block(channel, VendorID, ProductID, CByte(BLOCK_ADDRESS - 94))
    End Sub

End Class
