' Holds module-wide shared state for an NFC device link over a serial port. A value-type record
' collects decoded tag, configuration, display, calibration and process values, and byte arrays
' serve as receive and log buffers. Public flags track connection, error display and enabled
' modes. Private index constants and bit masks describe fixed positions and single-bit fields of a
' configuration byte layout. There are no methods: every member is Shared by being in a Module, so
' all callers read and write the same instances directly.
Imports System.IO
Imports System.IO.Ports
Imports System.Management
Imports System.Security.Permissions

Module NfcLink
    Public data_offset As Integer = 0
    Public data_block As Integer = 0
    Public data_lenght As Integer = 0
    Public new_tag As Integer = 0

    ''' <summary>
    ''' A Structure is a value type, so assigning it copies every field, including the string
    ''' references.
    ''' </summary>
    Structure data_structure

        'Tag Items
        Dim ID As Integer
        ''' <summary>
        ''' String fields start as Nothing, not as empty strings, until assigned.
        ''' </summary>
        Dim Tag_No As String
        Dim web_address As String
        ''' <summary>
        ''' Four separate byte fields keep the password inline in the structure rather than in a
        ''' shared array.
        ''' </summary>
        Dim password_byte_0 As Byte
        Dim password_byte_1 As Byte
        Dim password_byte_2 As Byte
        Dim password_byte_3 As Byte
        Dim model As Byte
        Dim var As Byte
        Dim sensor As Byte

        'Config Items
        Dim config_byte_3 As Byte
        Dim config_byte_4 As Byte
        Dim config_byte_5 As Byte
        Dim config_byte_6 As Byte
        Dim config_byte_7 As Byte
        Dim config_byte_8 As Byte
        Dim config_byte_9 As Byte
        Dim config_byte_10 As Byte
        Dim config_byte_11 As Byte
        Dim config_byte_12 As Byte
        Dim config_byte_13 As Byte
        Dim config_byte_14 As Byte
        Dim config_byte_15 As Byte

        Dim config_int_0 As Integer
        Dim config_int_1 As Integer
        Dim config_int_2 As Integer
        Dim config_int_3 As Integer
        Dim config_int_4 As Integer
        Dim config_int_5 As Integer
        Dim config_int_6 As Integer
        Dim config_int_7 As Integer

        ''' <summary>
        ''' These fields are Decimal, not Single or Double, so floating values need an explicit
        ''' conversion when stored or read.
        ''' </summary>
        Dim config_float_0 As Decimal
        Dim config_float_1 As Decimal
        Dim config_float_2 As Decimal
        Dim config_float_3 As Decimal
        Dim config_float_4 As Decimal
        Dim config_float_5 As Decimal
        Dim config_float_6 As Decimal
        Dim config_float_7 As Decimal
        Dim config_float_8 As Decimal
        Dim config_float_9 As Decimal
        Dim config_float_10 As Decimal
        Dim config_float_11 As Decimal
        Dim config_float_12 As Decimal
        Dim config_float_13 As Decimal

        Dim config_string_1 As String
        Dim config_string_2 As String

        'Smart Display items
        Dim sync_time As SMART_DISPLAY_LOG_TIME_FORMAT
        Dim min_log_time As SMART_DISPLAY_LOG_TIME_FORMAT
        Dim max_log_time As SMART_DISPLAY_LOG_TIME_FORMAT

        Dim cal_float_0 As Decimal
        Dim cal_float_1 As Decimal
        Dim cal_float_2 As Decimal
        Dim cal_float_3 As Decimal
        Dim cal_float_4 As Decimal
        Dim cal_float_5 As Decimal
        Dim cal_float_6 As Decimal
        Dim cal_float_7 As Decimal

        Dim process_float_0 As Decimal
        Dim process_float_1 As Decimal
        Dim process_float_2 As Decimal
        Dim process_float_3 As Decimal
        Dim process_float_4 As Decimal
        Dim process_float_5 As Decimal
        Dim process_float_6 As Decimal
        Dim process_float_7 As Decimal

    End Structure
    ''' <summary>
    ''' Copying DeviceData into a local and editing the local does not change this shared instance;
    ''' write back to DeviceData itself.
    ''' </summary>
    Public DeviceData As data_structure

    Public ui8RecordLength As Integer = 0
    ''' <summary>
    ''' VB bounds are inclusive, so this holds 280 bytes at indexes 0 to 279.
    ''' </summary>
    Public incomingByte(279) As Byte
    ''' <summary>
    ''' 5005 entries (0 to 5004), the same size as log_month, so one index addresses both.
    ''' </summary>
    Public log_day(5004) As Byte
    Public log_month(5004) As Byte

    Public bytesReceived As Integer = 0
    Public serialPacketLength As Integer = 0
    ''' <summary>
    ''' Evaluated once when the module is first used; GetDirectoryName returns the folder without a
    ''' trailing separator.
    ''' </summary>
    Public Form1_App_Path As String = Path.GetDirectoryName(Application.ExecutablePath)
    Public timeOutCounter As Int32 = -1
    Public gui_connect_flag As Boolean = False
    Public display_error_flag As Boolean = True ' 16/03/17 allow the host to display internal errors such as Serial Port Timeouts.
    Public auto_connect_flag As Boolean = False
    Public p2p_mode_enabled As Boolean = False
    Public ce_mode_enabled As Boolean = False
    Public rw_mode_enabled As Boolean = False
    Public nfc_test_mode_enabled As Boolean = False
    ''' <summary>
    ''' Fields without initializers start at their type default: 0 for TAG_DATA_READ and t, False
    ''' for fw_version_flag.
    ''' </summary>
    Public TAG_DATA_READ As Byte
    Public p2p_target_fw_enabled As Boolean = False
    Public p2p_initiator_fw_enabled As Boolean = False
    Public card_emulation_fw_enabled As Boolean = False
    Public reader_writer_fw_enabled As Boolean = False
    Public t As Integer
    Public fw_version_flag As Boolean
    ''' <summary>
    ''' Declared without Public, so these constants are private to NfcLink.
    ''' </summary>
    Const NFC_FW_ENABLE_INDEX As UInteger = 3

    ''' <summary>
    ''' Each index is a fixed position in the configuration layout, and no two indexes share a
    ''' value.
    ''' </summary>
    Const P2P_TARGET_INDEX As UInteger = 4
    Const P2P_INITIATOR_INDEX As UInteger = 5
    Const CARD_EMULATION_INDEX As UInteger = 6
    Const READER_WRITER_INDEX As UInteger = 7
    Const LISTEN_TIME_1_INDEX As UInteger = 10
    Const LISTEN_TIME_2_INDEX As UInteger = 11
    Const NFC_CERT_INDEX As UInteger = 12
    Const P2P_CERT_INDEX As UInteger = 13
    Const P2P_NFC_DEP_DID_INDEX As UInteger = 14
    Const RW_OPTS_1_INDEX As UInteger = 15
    Const RW_OPTS_2_INDEX As UInteger = 16
    Const RW_ISO_DEP_DID_INDEX As UInteger = 17
    Const TRF_AUTO_SDD_INDEX As UInteger = 18
    Const TRF_EXT_AMP_INDEX As UInteger = 19
    Const TRF_5V_SUPPLY_INDEX As UInteger = 20
    Const TRF_VERSION_INDEX As UInteger = 21

    ''' <summary>
    ''' Each mask is one bit: test with (value And mask) &lt;&gt; 0, set with Or.
    ''' </summary>
    Const P2P_TARGET_MODE_MASK As Byte = &H1
    Const P2P_TARGET_PASS_106_MASK As Byte = &H2
    Const P2P_TARGET_PASS_212_MASK As Byte = &H4
    Const P2P_TARGET_PASS_424_MASK As Byte = &H8
    Const P2P_TARGET_ACT_106_MASK As Byte = &H10
    Const P2P_TARGET_ACT_212_MASK As Byte = &H20
    Const P2P_TARGET_ACT_424_MASK As Byte = &H40

    ''' <summary>
    ''' Initiator masks use the same bits as the target masks, so one byte layout decodes either
    ''' role.
    ''' </summary>
    Const P2P_INITIATOR_MODE_MASK As Byte = &H1
    Const P2P_INITIATOR_PASS_106_MASK As Byte = &H2
    Const P2P_INITIATOR_PASS_212_MASK As Byte = &H4
    Const P2P_INITIATOR_PASS_424_MASK As Byte = &H8
    Const P2P_INITIATOR_ACT_106_MASK As Byte = &H10
    Const P2P_INITIATOR_ACT_212_MASK As Byte = &H20
    Const P2P_INITIATOR_ACT_424_MASK As Byte = &H40

    ''' <summary>
    ''' Card emulation uses only the two low bits, one per type.
    ''' </summary>
    Const CE_TYPE4A_MASK As Byte = &H1
    Const CE_TYPE4B_MASK As Byte = &H2

    ''' <summary>
    ''' Reader/writer enables occupy the low four bits, one per technology A, B, F and V.
    ''' </summary>
    Const RW_NFC_A_ENABLE_MASK As Byte = &H1
    Const RW_NFC_B_ENABLE_MASK As Byte = &H2
    Const RW_NFC_F_ENABLE_MASK As Byte = &H4
    Const RW_NFC_V_ENABLE_MASK As Byte = &H8

    ''' <summary>
    ''' Short is needed because these masks reach &amp;H800, beyond a byte; for example &amp;H410
    ''' has both RW_NFC_B_106_MASK (&amp;H10) and RW_NFC_V_6_7_MASK (&amp;H400) set.
    ''' </summary>
    Const RW_NFC_A_106_MASK As Short = &H1
    Const RW_NFC_A_212_MASK As Short = &H2
    Const RW_NFC_A_424_MASK As Short = &H4
    Const RW_NFC_A_848_MASK As Short = &H8
    Const RW_NFC_B_106_MASK As Short = &H10
    Const RW_NFC_B_212_MASK As Short = &H20
    Const RW_NFC_B_424_MASK As Short = &H40
    Const RW_NFC_B_848_MASK As Short = &H80
    ''' <summary>
    ''' NFC-F has only 212 and 424 masks and NFC-V only its two rates, so bits &amp;H100 to
    ''' &amp;H800 complete the 12-bit set.
    ''' </summary>
    Const RW_NFC_F_212_MASK As Short = &H100
    Const RW_NFC_F_424_MASK As Short = &H200
    Const RW_NFC_V_6_7_MASK As Short = &H400
    Const RW_NFC_V_26_7_MASK As Short = &H800


End Module
