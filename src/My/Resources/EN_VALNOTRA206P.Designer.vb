Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class EN_VALNOTRA206P

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SysaRex.EN_VALNOTRA206P", GetType(EN_VALNOTRA206P).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Data.
        '''</summary>
        Friend Shared ReadOnly Property livedata_data() As String
            Get
                Return ResourceManager.GetString("livedata_data", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to IP Signal.
        '''</summary>
        Friend Shared ReadOnly Property livedata_ip_signal() As String
            Get
                Return ResourceManager.GetString("livedata_ip_signal", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Ma Output.
        '''</summary>
        Friend Shared ReadOnly Property livedata_ma_output() As String
            Get
                Return ResourceManager.GetString("livedata_ma_output", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Process.
        '''</summary>
        Friend Shared ReadOnly Property livedata_process() As String
            Get
                Return ResourceManager.GetString("livedata_process", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Rate (mins).
        '''</summary>
        Friend Shared ReadOnly Property livedata_rate_mins() As String
            Get
                Return ResourceManager.GetString("livedata_rate_mins", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Record.
        '''</summary>
        Friend Shared ReadOnly Property livedata_record() As String
            Get
                Return ResourceManager.GetString("livedata_record", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to (Full Working Range Min - Max).
        '''</summary>
        Friend Shared ReadOnly Property pan1_full_working_range() As String
            Get
                Return ResourceManager.GetString("pan1_full_working_range", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Input.
        '''</summary>
        Friend Shared ReadOnly Property pan1_input_text() As String
            Get
                Return ResourceManager.GetString("pan1_input_text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Select Temperature Units.
        '''</summary>
        Friend Shared ReadOnly Property pan1_select_temperature_units() As String
            Get
                Return ResourceManager.GetString("pan1_select_temperature_units", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Sensor Correction.
        '''</summary>
        Friend Shared ReadOnly Property pan1_sensor_correction() As String
            Get
                Return ResourceManager.GetString("pan1_sensor_correction", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Set Printer.
        '''</summary>
        Friend Shared ReadOnly Property pan1_set_printer() As String
            Get
                Return ResourceManager.GetString("pan1_set_printer", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to to.
        '''</summary>
        Friend Shared ReadOnly Property pan1_to() As String
            Get
                Return ResourceManager.GetString("pan1_to", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 20 mA &lt;-&gt;.
        '''</summary>
        Friend Shared ReadOnly Property pan2_20ma() As String
            Get
                Return ResourceManager.GetString("pan2_20ma", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 4 mA &lt;-&gt;.
        '''</summary>
        Friend Shared ReadOnly Property pan2_4ma() As String
            Get
                Return ResourceManager.GetString("pan2_4ma", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Burnout.
        '''</summary>
        Friend Shared ReadOnly Property pan2_burnout() As String
            Get
                Return ResourceManager.GetString("pan2_burnout", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Output 2-Wire.
        '''</summary>
        Friend Shared ReadOnly Property pan2_output_two_wire() As String
            Get
                Return ResourceManager.GetString("pan2_output_two_wire", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Note: This date is not for use when timing calibrations..
        '''</summary>
        Friend Shared ReadOnly Property pan3_note_this_data_is_not() As String
            Get
                Return ResourceManager.GetString("pan3_note_this_data_is_not", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Optional print infomation (max 2 lines).
        '''</summary>
        Friend Shared ReadOnly Property pan3_optional_print_infomation() As String
            Get
                Return ResourceManager.GetString("pan3_optional_print_infomation", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Tag Serial No..
        '''</summary>
        Friend Shared ReadOnly Property pan3_tag_serial_no() As String
            Get
                Return ResourceManager.GetString("pan3_tag_serial_no", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
