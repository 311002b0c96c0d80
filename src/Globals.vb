Imports System.Net

Module Globals

    Public CAL_VALNOTRA1700 As Globals.VALNOTRA1700_CALIBRATION
    ''' <summary>USB_FTDI.CAL_BLOCK This is the calibration data for all devices that comunicate using the logic timing protocol. DM4000 EconoDIN, RPS2100, VALNOTRA160</summary>
    Public CALIB As USB_FTDI.CAL_BLOCK

    Public Structure UNIVERSAL_CALIBRATION
        Dim straight_from_programming As Byte
        Dim dummy As Byte
        ''' <summary>This is the calibrated Vmv value, used as an offset actually reading 100R</summary>
        Dim lo_mv As Decimal
        ''' <summary>This is the calibrated Vmv value, tested writing 300R but vuset actually read 6.05V</summary>
        Dim hi_mv As Decimal
        ''' <summary>This the calibrated analogue setting for 100R</summary>
        Dim lo_ma As Decimal
        ''' <summary>This the calibrated analogue setting for 300R</summary>
        Dim hi_mA As Decimal
        ''' <summary>Not used, instesed calibrate I am writing vout (input via rtd) </summary>
        Dim lo_rtd As Decimal
        ''' <summary>Not used, instesed calibrate I am writing vout (input via rtd) </summary>
        Dim hi_rtd As Decimal
        ''' <summary>This is the scale calibration for mA inputs, the multimeter reading is vout when doing the calibration for mA in</summary>
        Dim lo_mA_in As Decimal
        ''' <summary>This is the scale calibration for mA inputs, the multimeter reading is vout when doing the calibration for mA in</summary>
        Dim hi_mA_in As Decimal
    End Structure

    ''' <summary>
    ''' Both arrays are Nothing until ReDim, and copies of the structure share the same arrays.
    ''' </summary>
    Public Structure CALIBRATION
        Dim CalValue() As Decimal
        Dim expCalvalue() As Decimal
    End Structure
    ''' <summary>VALNOTRA160 Calibration guff
    ''' <para>RH, PT100 (300R) Temperature, mA Signals CH1 and CH2</para></summary>
    ''' <remarks></remarks>
    Public Structure VALNOTRA160_UNIVERSAL_CALIBRATION
        Dim cal_100R As Single
        Dim cal_300R As Single
        Dim cal_ch1_lo_out As Single
        Dim cal_ch1_hi_out As Single
        Dim cal_ch2_lo_out As Single
        Dim cal_ch2_hi_out As Single
    End Structure
    ''' <summary>1700 stuff calibration</summary>
    Public Structure VALNOTRA1700_CALIBRATION
        ''' <summary>Define if we have a non calibrated device</summary>
        Dim straight_from_programming As Byte
        ''' <summary> Done to fill the gap so we get the correct align setting, like PIC </summary>
        Dim dummy As Byte
        Dim lo_mv As Single
        Dim hi_mv As Single
        Dim lo_ma As Single
        Dim hi_mA As Single
        Dim lo_rtd As Single
        Dim hi_rtd As Single
        Dim lo_mA_in As Single
        Dim hi_mA_in As Single
        Dim hi_200mV_in As Single
        Dim hi_1V_in As Single
        Dim hi_10V_in As Single
        Dim hi_cal_slide_wire As Single
        Dim hi_voltage_output As Single
    End Structure

    '================================================================================================
    'process data
    ''' <summary>Process dataStructure. Holds all the device process data for the VALNOTRA160</summary>
    ''' <remarks></remarks>
    Public Structure READ_VALNOTRA160_PROCESS
        Dim adc_counts As Decimal
        Dim PT100_Ohms As Decimal
        Dim PT100_temperature_C As Decimal
        Dim PT100_temperature_F As Decimal
        Dim relative_humidity As Decimal
        Dim sensirion_temperature_C As Decimal
        Dim sensirion_temperature_F As Decimal
        Dim ch1_mA_out As Decimal
        Dim ch2_mA_out As Decimal
        Dim dew_point_C As Decimal
        Dim dew_point_F As Decimal
        Dim deltaT_C As Decimal
        Dim deltaT_F As Decimal
        Dim PRESET As Boolean
        Dim device_status As Decimal

    End Structure
    ''' <summary>VALNOTRA160_CONFIG_DATA. Holds all the device Config data for the VALNOTRA160</summary>
    ''' <remarks></remarks>
    Public Structure VALNOTRA160_CONFIG_DATA
        ''' <summary>Holds the Channel one output Relative Humidity type
        ''' IEC768 - 1750 IEC770 - 1600 </summary>
        ''' <remarks></remarks>
        Dim ch1_output_range As Byte
        ''' <summary>Holds the Channel Two output Relative Humidity type
        ''' IEC768 - 1750 IEC770 - 1600</summary>
        ''' <remarks></remarks>
        Dim ch2_output_range As Byte
        ''' <summary>Holds the 0 or 1 aligned with the 1750 or 1600
        ''' </summary>
        ''' <remarks></remarks>
        Dim up_scale As Byte
        ''' <summary>Holds the device model type either TR = 1, TRP = 2, TP = 3, TRC = 4 </summary>
        ''' <remarks></remarks>
        Dim model_type As Byte
        ''' <summary>Holds the Display units Either degC, degF, degR, K</summary>
        ''' <remarks></remarks>
        Dim display_units As Byte
        ''' <summary>Not used but holds a place for future uses in the memory</summary>
        ''' <remarks></remarks>
        Dim not_used2 As Byte
        ''' <summary>Not used but holds a place for future uses in the memory</summary>
        ''' <remarks></remarks>
        Dim user_alignment_rh As Byte
        ''' <summary>Not used but holds a place for future uses in the memory</summary>
        ''' <remarks></remarks>
        Dim user_alignment_t As Byte
        ''' <summary>Holds the Schools Board ID</summary>
        ''' <remarks></remarks>
        Dim board_ID As String
        ''' <summary>Holds then Install date</summary>
        ''' <remarks></remarks>
        Dim install_date As String
        ''' <summary>Holds the Channel One low range (always 100.0 degC or 212 degF)</summary>
        ''' <remarks></remarks>
        Dim low_ch1_range As Decimal
        ''' <summary>Holds the Channel One high Range Up Scale (700, 120, 120, 140)</summary>
        ''' <remarks></remarks>
        Dim high_ch1_range As Decimal
        ''' <summary>Holds the Channel Two out low range (0.00, 0.00, 0.00, -40.0%)</summary>
        ''' <remarks></remarks>
        Dim low_ch2_range As Decimal
        ''' <summary>Holds the Channel Two high Range Up Scale (120.0, 120.0, 100.0, 140.0%)</summary>
        ''' <remarks></remarks>
        Dim high_ch2_range As Decimal
    End Structure
    ''' <summary>VALNOTRA160_DEVICE_DATA. Holds all the device text data for the VALNOTRA160</summary>
    ''' <remarks></remarks>
    Public Structure VALNOTRA160_DEVICE_DATA
        ''' <summary>Holds the Schools Board ID</summary>
        ''' <remarks></remarks>
        Dim board_ID As String
        ''' <summary>Holds then Install date</summary>
        ''' <remarks></remarks>
        Dim install_date As String
    End Structure
    ''' <summary>VALNOTRA160_ALIGNMENT_DATA. Holds all the device Config data for the VALNOTRA160</summary>
    ''' <remarks></remarks>
    Public Structure VALNOTRA160_ALIGNMENT_DATA
        ''' <summary>Holds Alignment Point One for the RH sensor</summary>
        ''' <remarks></remarks>
        Dim rh_alignment_1_point As Decimal
        ''' <summary>Holds Alignment Correction One for the RH sensor</summary>
        ''' <remarks></remarks>
        Dim rh_alignment_1_correction As Decimal
        ''' <summary>Holds Alignment Point Two for the RH sensor</summary>
        ''' <remarks></remarks>
        Dim rh_alignment_2_point As Decimal
        ''' <summary>Holds Alignment Correction Two for the RH sensor</summary>
        ''' <remarks></remarks>
        Dim rh_alignment_2_correction As Decimal
        ''' <summary>Holds Alignment Point One for the Temperature sensor</summary>
        ''' <remarks></remarks>
        Dim temperature_alignment_1_point As Decimal
        ''' <summary>Holds Alignment Correction One for the Temperature sensor</summary>
        ''' <remarks></remarks>
        Dim temperature_alignment_1_correction As Decimal
        ''' <summary>Holds Alignment Point Two for the Temperature sensor</summary>
        ''' <remarks></remarks>
        Dim temperature_alignment_2_point As Decimal
        ''' <summary>Holds Alignment Correction Two for the Temperature sensor</summary>
        ''' <remarks></remarks>
        Dim temperature_alignment_2_correction As Decimal
        ''' <summary>This is the raw reading without any alignment, this can be used to align the RH sensor</summary>
        ''' <remarks></remarks>
        Dim raw_rh As Decimal
        ''' <summary>This is the raw reading without any alignment, this can be used to align the Temperature sensor</summary>
        ''' <remarks></remarks>
        Dim raw_pt100_temperature As Decimal

    End Structure
    '================================================================================================

    Public CAL_1 As CALIBRATION
    Public CAL_2 As CALIBRATION
    Public VALNOTRA1700_CONFIG As USB_FTDI.VALNOTRA1700_CONFIG_DATA
    Public VALNOTRA1700_PROCESS As USB_FTDI.READ_PROCESS

    Public VALNOTRA16x0_CONFIG As USB_FTDI.CONFIG_DATA

    Public VALNOTRA160_CONFIG As VALNOTRA160_CONFIG_DATA
    Public VALNOTRA160_DATA As READ_VALNOTRA160_PROCESS
    Public VALNOTRA160_ALIGNMENT As VALNOTRA160_ALIGNMENT_DATA
    Public VALNOTRA160_DEVICE As VALNOTRA160_DEVICE_DATA

    Public Enum FT_ERRORS
        ''' <summary>
        ''' Values run implicitly from FT_OK = 0 to FT_TIMEOUT = 19 in listed order. Inserting a
        ''' member here shifts every later one, and FT_TIMEOUT would then collide with the explicit
        ''' VALNOTRA_COMMAND_SEQUENCE_ERROR = 20.
        ''' </summary>
        FT_OK
        FT_INVALID_HANDLE
        FT_DEVICE_NOT_FOUND
        FT_DEVICE_NOT_OPENED
        FT_IO_ERROR
        FT_INSUFFICIENT_RESOURCES
        FT_INVALID_PARAMETER
        FT_INVALID_BAUD_RATE
        FT_DEVICE_NOT_OPENED_FOR_ERASE
        FT_DEVICE_NOT_OPENED_FOR_WRITE
        FT_FAILED_TO_WRITE_DEVICE
        FT_EEPROM_READ_FAILED
        FT_EEPROM_WRITE_FAILED
        FT_EEPROM_ERASE_FAILED
        FT_EEPROM_NOT_PRESENT
        FT_EEPROM_NOT_PROGRAMMED
        FT_INVALID_ARGS
        FT_NOT_SUPPORTED
        FT_OTHER_ERROR
        FT_TIMEOUT
        'serial_interface
        VALNOTRA_BAD_CALIBRATION = 23
        VALNOTRA_COMMAND_SEQUENCE_ERROR = 20
        VALNOTRA_INVALID_PARAMETER = 21
        FT_RECEIVED_BAD_CRC = 25
        VALNOTRA203_INVALID_PARAMETER = 26
    End Enum

    Public Enum VALNOTRA_COMMANDS
        'general purpose
        cACK = &HA
        cNAK = &HB
        cREAD_CAL = 0
        cREAD_CONFIG = 1
        cREAD_PROCESS = 2
        'real world simulator
        cSELF_CAL_0mv = 3
        cSELF_CAL_50mv = 4
        'VALNOTRA1500F
        cSELF_CAL_100R = 48
        cSELF_CAL_300R = 49
        'VALNOTRA1600
        cSELF_CAL_20mA = 50
        cSELF_CAL_0mA = 51
        cSELF_CAL_200mV = 52
        cSELF_CAL_1V = 53
        cSELF_CAL_10V = 54
        cSELF_CAL_slide_wire = 55
        cPRESET_4ma_COUNT = 5
        cPRESET_12ma_COUNT = 6
        cPRESET_20ma_COUNT = 7
        cPRESET_ENABLE = 8
        'hydrastar
        cSET_CAL = &H10
        cSET_CONFIG = &H11
        cREAD_RANGEA = &H50
        cREAD_RANGEB = &H51
        cREAD_RANGEC = &H52
        cREAD_RANGED = &H53
        cWRITE_RANGEA = &H40
        cWRITE_RANGEB = &H41
        cWRITE_RANGEC = &H42
        cWRITE_RANGED = &H43
        'valnotra160
        cidentify = &H60
        cREAD_VALNOTRA160_CAL = &H60
        cREAD_VALNOTRA160_CONFIG = &H61
        cREAD_VALNOTRA160_ALIGNMENT = &H62
        cREAD_VALNOTRA160_PROCESS = &H63
        cREAD_VALNOTRA160_DEVICE = &H64
        cPRESET_ch2_4ma_COUNT = &H70
        cPRESET_ch2_12ma_COUNT = &H71
        cPRESET_ch2_20ma_COUNT = &H72
        cPRESET_ch2_ENABLE = &H73
        cALIGN_RH_1 = &H65
        cALIGN_RH_2 = &H66
        cALIGN_T_1 = &H67
        cALIGN_T_2 = &H68
        cWRITE_VALNOTRA160_CALIBRATION = &H6A
        cWRITE_VALNOTRA160_CONFIG = &H6B
        cWRITE_VALNOTRA160_ALIGNMENT = &H6C
        cWRITE_VALNOTRA160_DEVICE = &H6D
        'EconoDIN
        cWRITE_TTR_4_5MA_CAL = &HA3
        cWRITE_TTR_19_5MA_CAL = &HA4
        cWRITE_TTR_1_5V_CAL = &HA5
        cWRITE_TTR_9_5V_CAL = &HA6
        ''' <summary>
        ''' These are plain decimal 48 and 49, the same codes as cSELF_CAL_100R and cSELF_CAL_300R.
        ''' </summary>
        cWRITE_TTx200_IN_GAIN_1 = 48
        cWRITE_TTx200_IN_GAIN_2 = 49
        cWRITE_TTx200_IN_GAIN_4 = &HA7
        'DM4000
        cWRITE_BLOCK_2_0_MA_CAL = &HA3
        cWRITE_BLOCK_19_5_MA_CAL = &HA4
        cWRITE_BLOCK_0_V_CAL = &HA5
        cWRITE_BLOCK_10V_CAL = &HA6
        cWRITE_BLOCK_CALIBRATION = &HA0
        cREAD_BLOCK_CALIBRATION = &HA8
        cWRITE_block_INPUT_CONFIG = 161         'WRITE_BLOCK_INPUT_CONFIG_T201C
        cWRITE_BLOCK_OUTPUT_CONFIG = 162        'WRITE_BLOCK_OUTPUT_CONFIG_T202C
        cREAD_BLOCK_INPUT_CONFIG = 169
        cREAD_BLOCK_OUTPUT_CONFIG = 170
        cREAD_BLOCK_PROCESS = 2
        cWRITE_DM2000_CONFIG = &H7B
        cREAD_DM2000_CONFIG = &H81
        cRESET_TOTAL = &HF0

    End Enum
    Public VELNOTRO_INPUT_UNI As Modbus_Structures.VELNOTRO_CONFIG_UNIVERSAL_INPUT
    Public VELNOTRO_TRIP As Modbus_Structures.VELNOTRO_CONFIG_TRIPS
    Public VELNOTRO_OUT As Modbus_Structures.VELNOTRO_CONFIG_ANALOGUE_OUT
    Public VELNOTRO_SYSTEM As Modbus_Structures.VELNOTRO_CONFIG_OTHER_DATA
    ''' <summary>
    ''' Returns the largest TX_CONFIG.fp value at the odd indices 1, 3, up to 2 * segments - 1. For
    ''' example, segments = 3 reads fp(1), fp(3) and fp(5), so fp needs at least 2 * segments
    ''' elements. With segments zero or less the loop is skipped and -10000000 comes back. No return
    ''' type is given, so the Decimal is returned as Object.
    ''' </summary>
    Public Function VALNOTRA1600_max_process(ByVal segments As Integer)
        Dim process As Decimal
        Dim i As Integer
        Dim num As Integer

        num = segments * 2
        process = -10000000

        For i = 1 To num Step 2

            If (TX_CONFIG.fp(i) > process) Then process = TX_CONFIG.fp(i)
        Next

        Return process
    End Function

    ''' <summary>
    ''' Same odd-index walk for the minimum. With segments zero or less it returns 100000000.
    ''' </summary>
    Public Function VALNOTRA1600_min_process(ByVal segments As Integer)
        Dim process As Decimal
        Dim i As Integer
        Dim num As Integer

        num = segments * 2

        process = 100000000
        For i = 1 To num Step 2

            If (TX_CONFIG.fp(i) < process) Then process = TX_CONFIG.fp(i)
        Next

        Return process
    End Function
    ''' <summary>
    ''' Same odd-index walk over DATA_1.inputLin, which must have been dimensioned first because
    ''' CONFIGURATION arrays are Nothing until ReDim. With no segments it returns -10000000.
    ''' </summary>
    Public Function VALNOTRA1750_max_process_1(ByVal segments As Integer)
        Dim process As Decimal
        Dim i As Integer
        Dim num As Integer

        num = segments * 2
        process = -10000000

        For i = 1 To num Step 2
            If (DATA_1.inputLin(i) > process) Then process = DATA_1.inputLin(i)
        Next

        Return process
    End Function
    ''' <summary>
    ''' As VALNOTRA1750_max_process_1, but over DATA_2.inputLin.
    ''' </summary>
    Public Function VALNOTRA1750_max_process_2(ByVal segments As Integer)
        Dim process As Decimal
        Dim i As Integer
        Dim num As Integer

        num = segments * 2
        process = -10000000

        For i = 1 To num Step 2
            If (DATA_2.inputLin(i) > process) Then process = DATA_2.inputLin(i)

        Next

        Return process
    End Function
    ''' <summary>
    ''' Minimum over the odd indices of DATA_1.inputLin. It returns 100000000 if segments is zero or
    ''' less.
    ''' </summary>
    Public Function VALNOTRA1750_min_process_1(ByVal segments As Integer)
        Dim process As Decimal
        Dim i As Integer
        Dim num As Integer

        num = segments * 2

        process = 100000000
        For i = 1 To num Step 2
            If (DATA_1.inputLin(i) < process) Then process = DATA_1.inputLin(i)
        Next

        Return process
    End Function
    ''' <summary>
    ''' As VALNOTRA1750_min_process_1, but over DATA_2.inputLin.
    ''' </summary>
    Public Function VALNOTRA1750_min_process_2(ByVal segments As Integer)
        Dim process As Decimal
        Dim i As Integer
        Dim num As Integer

        num = segments * 2

        process = 100000000
        For i = 1 To num Step 2
            If (DATA_2.inputLin(i) < process) Then process = DATA_2.inputLin(i)

        Next

        Return process
    End Function

    Public Function degC_to_degF(ByVal temperature As Decimal) As Decimal

        ' 9 / 5 is a Double division in Visual Basic, so the result is computed in Double and
        ' converted back to Decimal on return. Example: 100 gives 212, and -40 gives -40.
        degC_to_degF = (temperature * (9 / 5)) + 32

    End Function
    Public Function degC_to_K(ByVal temperature As Decimal) As Decimal

        degC_to_K = (temperature + 273.15)

    End Function
    Public Function degC_to_degR(ByVal temperature As Decimal) As Decimal

        ' Rankine is an absolute scale with Fahrenheit-sized degrees. 0 °C is 273.15 K, and times
        ' 1.8 that is 491.67.
        degC_to_degR = (temperature + 273.15) * (9 / 5)

    End Function

    Public Function degF_to_degC(ByVal temperature As Decimal) As Decimal

        degF_to_degC = ((temperature - 32) * (5 / 9))

    End Function
    Public Function degF_to_K(ByVal temperature As Decimal) As Decimal

        degF_to_K = ((temperature - 32) * (5 / 9)) + 273.15
    End Function
    Public Function degF_to_degR(ByVal temperature As Decimal) As Decimal

        ' 32 °F goes to 0 °C, then 273.15 K, then 491.67 °R.
        degF_to_degR = (((temperature - 32) * (5 / 9)) + 273.15) * (9 / 5)

    End Function

    Public Function K_to_degC(ByVal temperature As Decimal) As Decimal

        K_to_degC = temperature - 273.15

    End Function
    Public Function K_to_degF(ByVal temperature As Decimal) As Decimal

        K_to_degF = ((temperature - 273.15) * (9 / 5)) + 32

    End Function
    Public Function K_to_degR(ByVal temperature As Decimal) As Decimal

        ' Both scales start at absolute zero, so only the factor 1.8 applies. 273.15 K gives
        ' 491.67.
        K_to_degR = (temperature * (9 / 5))

    End Function


    Public Function degR_to_degC(ByVal temperature As Decimal) As Decimal

        degR_to_degC = (temperature * (5 / 9)) - 273.15

    End Function
    Public Function degR_to_K(ByVal temperature As Decimal) As Decimal

        degR_to_K = (temperature * (5 / 9))

    End Function
    Public Function degR_to_degF(ByVal temperature As Decimal) As Decimal

        ' 491.67 °R goes to 273.15 K, then 0 °C, then 32 °F. Results pass through Double, so a
        ' round trip may differ in the last decimal places.
        degR_to_degF = ((temperature * (5 / 9)) - 273.15) * (9 / 5) + 32

    End Function
    Public HELP_ON As Boolean

    Public RECORD_HALT As Byte

    Public BLOCK_ADDRESS As Integer
    ''' <summary>
    ''' An upper bound of 600 means 601 bytes, indices 0 to 600.
    ''' </summary>
    Public dataInBuff(600) As Byte
    Public dataOutBuff(600) As Byte
    Public baudrate As Long = 19200

    Public SELECTED_MODEL As String
    Public SELECTED_MODEL_DESCRIPTION As String

    Public PC_culture As String

    Public dserial As String
    Public loading As Boolean = False
    Public EventCount As Integer

    Public TX_CONFIG As USB_FTDI.CONFIG_BLOCK
    Public VALNOTRA1600F_DATA As USB_FTDI.VALNOTRA1600F_CONFIG_BLOCK
    Public MY_PROCESS_DATA As USB_FTDI.PROCESS_BLOCK
    Public VALNOTRA1600F_HISTORE_DATA As USB_FTDI.VALNOTRA1600F_HISTORY
    'valnotra160 constant data block
    Public DATA_VALNOTRA160 As VALNOTRA160_DATA_BLOCK


    ''' <summary>
    ''' Indices run 0 to 70, so each buffer is 71 bytes.
    ''' </summary>
    Public BufferIn(70) As Byte
    Public BufferOut(70) As Byte
    ''' <summary>
    ''' The array fields start as Nothing and need ReDim before indexing. Copying the structure
    ''' copies only the array references, not the elements.
    ''' </summary>
    Structure CONFIGURATION
        Dim inputLin() As Decimal
        Dim inputValue() As Decimal
        Dim inputInt() As Integer
        Dim inputString As String
        Dim unitsString As String
        Dim outAnaValue() As Decimal
        Dim outAnaInt() As Integer
        Dim outTripValue() As Decimal
        Dim outTripInt() As Integer
        Dim commsInt() As Integer
        Dim mathValue() As Decimal
        Dim expansionValue() As Decimal
        Dim expantionInt() As Integer
        Dim tag_number As String
    End Structure
    Structure _PROCESS
        Dim processValue() As Decimal
    End Structure

    Public DATA_1 As CONFIGURATION
    Public DATA_2 As CONFIGURATION
    Public PROCESS_1 As _PROCESS
    Public PROCESS_2 As _PROCESS
    Public this_model As Byte
    Public config_apppath As String


    Public messageToRead As Boolean
    Public message_data As hart_device_block_comms.MESSAGE
    Public dataReceived As Short

    Structure VALNOTRA160_DATA_BLOCK
        'floats
        Public input_config_floats() As Decimal
        Public config_ints() As Integer
        Public modbus_ints() As Integer
        Public CH1_low_Range() As Decimal
        Public CH1_High_Range() As Decimal
        Public CH1_low_Signal() As Decimal
        Public CH1_High_Signal() As Decimal
        Public CH1_Error_Signal() As Decimal
        Public CH2_low_Range() As Decimal
        Public CH2_High_Range() As Decimal
        Public CH2_low_Signal() As Decimal
        Public CH2_High_Signal() As Decimal
        Public CH2_Error_Signal() As Decimal
        Public CH1_Source() As Integer
        Public CH1_signal() As Integer
        Public CH2_Source() As Integer
        Public CH2_signal() As Integer
        Public Tag As String
        Public Cal_Date As String
        Public serial_number() As Byte
    End Structure

    Public cal_hex_buffer() As Byte 'storage name
    Public Serial_Number As Long
    Public Serial_Number_var As Integer
    Public Software_version As Integer
    Public Software_variant As Integer
    Public hardware_version As Integer
    Public hardware_variant As Integer
    Public model_code As Integer
    Public model_name As String
    Public software_number As String
    Public serial_number_str As String
    Public cal_date As String
    Public cal_ref As String

    Public hpsSlaveInfo As hart_device_block_comms.SLAVE_INFO
    Public time_data As hart_device_block_comms.HART_RTC
    Public hpsNetmanInfo As hart_device_block_comms.NETMAN_INFO
    Public dev_var_data As hart_device_block_comms.DV_DATA

    'hart
    Public HART_TC_CONFIG As USB_FTDI.HART_INPUT_CONFIG_BLOCK

    Public HART_RTD_CONFIG As USB_FTDI.HART_INPUT_CONFIG_BLOCK

    Public HART_PROFILE_CONFIG As USB_FTDI.HART_INPUT_CONFIG_BLOCK

    Public ECODIN_PROFILE_CONFIG As Economy_DIN_Comms.ECODIN_INPUT_CONFIG

    Public Function Unpacked_To_PackedASCII(ByVal unpacked As String) As String
        ' With Resume Next, a failing step is skipped and packing carries on with the next
        ' statement, so no error reaches the caller.
        On Error Resume Next
        'converts an 8 bit ascii string into 6 bit packed ascii
        Dim ch1, ch2, ch3, ch4, i As Integer
        ' Upper case is needed because only six bits survive. Lowercase "a" (97) And 63 is 33,
        ' which would decode as "!" rather than "A".
        unpacked = UCase(unpacked)
        ' fill end with spaces
        i = Len(unpacked) Mod 4
        ' Pads the text to a whole group of four. "ABCDE" becomes "ABCDE   " and packs to twelve
        ' hex digits. An empty string stays empty and returns "".
        If i Then unpacked = unpacked & New String(" ", 4 - i)
        Unpacked_To_PackedASCII = ""

        For i = 1 To Len(unpacked) Step 4
            ch1 = Asc(Mid$(unpacked, i, 1))
            ch2 = Asc(Mid$(unpacked, i + 1, 1))
            ch3 = Asc(Mid$(unpacked, i + 2, 1))
            ch4 = Asc(Mid$(unpacked, i + 3, 1))

            ' Each group of four characters keeps only the low six bits of each character and
            ' packs them into three bytes, written as six hex digits. Example: "AB" is padded to
            ' "AB  ", which gives bytes 04, 28 and 20, so the result is "042820".
            Unpacked_To_PackedASCII = Unpacked_To_PackedASCII & Right("0" & Hex$(((ch1 And 63) * 4) + ((ch2 And 48) / 16)), 2)
            ' VALNOTRA206P is 16 and acts only as a four-bit shift here and in Packed_To_UnPackedAscii.
            ' Changing that constant changes both the encoding and the decoding.
            Unpacked_To_PackedASCII = Unpacked_To_PackedASCII & Right("0" & Hex$(((ch2 And 15) * VALNOTRA206P) + ((ch3 And 60) / 4)), 2)
            Unpacked_To_PackedASCII = Unpacked_To_PackedASCII & Right("0" & Hex$(((ch3 And 3) * 64) + (ch4 And 63)), 2)

        Next i

    End Function

    Public Function Packed_To_UnPackedAscii(ByVal packed As String) As String
        On Error GoTo L0
        'converts a 6 bit ASCII to 8 bit ASCII
        Dim char1, char2, char3, char4 As Object
        Dim byte1, byte2, byte3, position, tlen, tblocks, tchars As Integer
        tlen = Len(packed) / 2 'total length
        tblocks = tlen / 3
        tchars = tblocks * 4
        Packed_To_UnPackedAscii = ""
        For position = 1 To Len(packed) Step 6
            byte1 = Val("&H" & Mid$(packed, position, 2))
            byte2 = Val("&H" & Mid$(packed, position + 2, 2))
            byte3 = Val("&H" & Mid$(packed, position + 4, 2))

            'char 1
            char1 = (byte1 And 252) / 4
            ' Six-bit values 0 to 31 stand for codes 64 to 95 (@, A to Z and [\]^_), while 32 to
            ' 63 stay as space, digits and punctuation. Example: "042820" gives 1, 2, 32 and 32,
            ' which decode to "AB  ". Padding spaces added during packing are kept.
            If char1 < 32 Then char1 = char1 + 64
            char1 = Chr(char1)
            'char 2
            char2 = (byte1 And 3) * VALNOTRA206P
            ' VALNOTRA206P supplies the factor 16 that lifts the low two bits of byte1 into the top of
            ' char2.
            char2 = char2 + ((byte2 And 240) / 16)
            If char2 < 32 Then char2 = char2 + 64
            char2 = Chr(char2)
            'char3
            char3 = ((byte2 And 15) * 4) + ((byte3 And 192) / 64)
            If char3 < 32 Then char3 = char3 + 64
            char3 = Chr(char3)
            'char 4
            char4 = (byte3 And 63)
            If char4 < 32 Then char4 = char4 + 64
            char4 = Chr(char4)
            Packed_To_UnPackedAscii = Packed_To_UnPackedAscii + char1 & char2 & char3 & char4
        Next position

        Packed_To_UnPackedAscii = UCase(Packed_To_UnPackedAscii)
        Exit Function
L0:
        ' After this message the function returns the text decoded before the error, not an empty
        ' string.
        MsgBox("Error Unpacking Text String" & vbCrLf & vbCrLf & Err.Description & " - " & Err.Number, vbExclamation, "Packed to UnPacked")
    End Function

    Public Const VALNOTRA206TC As Integer = 26
    Public Const VALNOTRA206P As Integer = 16
    Public Const VALNOTRA1603TC As Integer = 23
    Public Const VALNOTRA1603P As Integer = 13
    Public Const VALNOTRA1603I As Integer = 33
    Public Const VALNOTRA1603U As Integer = 43

    Public Function GetFileVersionInfo(ByVal filename As String) As Version
        Dim fvi As FileVersionInfo = FileVersionInfo.GetVersionInfo(filename)
        ' FileVersionInfo.GetVersionInfo throws FileNotFoundException for a missing file.
        ' Version.Parse throws when FileVersion is Nothing or is not two to four dot-separated
        ' numbers, as with a file that has no version resource.
        Return Version.Parse(fvi.FileVersion)
    End Function

    ''' <summary>
    ''' Any failure of the request, such as no network, a DNS or proxy failure or a timeout, gives
    ''' False. The call blocks until the server answers or fails, and the stream is opened and
    ''' closed without being read.
    ''' </summary>
    Public Function CheckForInternetConnection() As Boolean
        Try
            Using client = New WebClient()
                Using stream = client.OpenRead("http://www.google.com")
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function


    ''' <summary>Test mode: DM650TM returns from its clock read and sync at once.</summary>
    Public testing As Boolean

End Module
