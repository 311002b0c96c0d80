' Partial Windows Forms form that declares fields for a device address and connection flag, unit
' strings, logging file names and rates, preview, edit and offset flags, calibration input and
' output ranges, and ten text slots; its constructor only calls InitializeComponent.
Partial Public Class VALNOTRA2000
    Inherits System.Windows.Forms.Form

    Private my_device_address As Byte
    Private outputUnits As String
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    Private my_filename As String
    Private filename As String
    Private logTimer As Integer
    Private output_units As String
    Private logRate As Integer
    Private my_time As String
    Private my_date As String
    Private Lin_Type As Byte
    Public PresentTab As Byte
    Public setup As Boolean
    ''' <summary>
    ''' One statement declares all three fields as Byte, so each holds 0 to 255 and starts at 0.
    ''' </summary>
    Public max_segments, max_poly_coefficients, max_X_Y_coefficients As Byte
    Private CallingForm As Object

    Private mlabel As Label()

    Private ConnectedTodevice As Boolean

    'Calibration Process
    Private inmin1 As Decimal
    Private inmax1 As Decimal
    Private outmin1 As Decimal
    Private outmax1 As Decimal
    Private input_units As String
    Private min_process As Decimal
    Private max_process As Decimal

    'Text vir Read
    Private Data_1 As String
    Private Data_2 As String
    Private Data_3 As String
    Private Data_4 As String
    Private Data_5 As String
    Private Data_6 As String
    Private Data_7 As String
    Private Data_8 As String
    Private Data_9 As String
    Private Data_10 As String

    ''' <summary>
    ''' DebuggerNonUserCode lets Just My Code debugging step over this constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
