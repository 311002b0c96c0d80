Partial Public Class VALNOTRA1720T
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' The bound is the last index, so this holds 8193 bytes, indices 0 to 8192.
    ''' </summary>
    Private preset_buffer As Byte() = New Byte(8192) {}
    Private Limit As Decimal() = New Decimal(3) {}
    Private pb As Image() = New Image(7) {}

    ' Indices into DATA_n.inputLin/inputValue (0 to 7) and DATA_n.inputInt (0 to 3), as mV_CAL_1/2 fill them.
    Enum InputX
        InLow = 0
        InHigh = 1
        InFctX0 = 2
        InFctY0 = 3
        InFctX1 = 4
        InFctY1 = 5
        IN2Low = 6
        IN2High = 7
        datalinkComStatus = 0
        input_dal_on_off = 1
        input1mAdetectionStatus = 2
        RTDtype = 3
    End Enum
    ' Indices into DATA_n.outAnaValue and DATA_n.outAnaInt (0 to 7), as ConfigToEditor and mV_CAL_1/2 use them.
    Enum OutX
        RangeMinValue = 0
        RangeMaxValue = 1
        TrimScale = 2
        TrimOffset = 3
        fixed_value = 3
        CalMinvalue = 4
        CalMaxvalue = 5
        ClipSetPoint = 6
        ValueLoadComs = 6
        ErrorValue = 7
        Units = 0
        analog_output_source = 1
        trip_test = 2
        fixed_output_on_off = 3
        TX_input1_SpanDynamic = 6
        Clipping = 6
        local_failsafe = 7
        PowerUp = 7
    End Enum
    ' Rise and fall damping in DATA_n.outAnaInt.
    Enum InputDamp
        rise = 4
        Fall = 5
    End Enum
    Enum OnOff
        OFF = 0
        [ON] = 1
    End Enum
    ' DATA_n.outAnaInt(OutX.analog_output_source): first two entries (CH1, CH2) of the cboOut1Source/cboOut2Source list.
    Enum OutputSource
        Input = 0
        Expansion = 1
    End Enum
    ' Byte offsets in a configuration reply: inputInt(0) at 212 is 0 for a basic configuration.
    Enum subblocks
        advanced = 212
    End Enum

#Region " Initialize "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    'Dispose overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs even if disposing the components throws, so the base form is still disposed.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
