Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SysaRex.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property _2_Wire_Resistance() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_2_Wire_Resistance", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _3_Wire_Resistance() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("3 Wire Resistance", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _3_Wire_Resistance1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("3 Wire Resistance1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315ConDia2WireRTD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315ConDia2WireRTD", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315ConDia3WireRTD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315ConDia3WireRTD", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315ConDia4WireRTD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315ConDia4WireRTD", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315ConDiaDualmV() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315ConDiaDualmV", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315ConDiaDualRTD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315ConDiaDualRTD", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315ConDiaDualTC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315ConDiaDualTC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315ConDiamV() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315ConDiamV", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315ConDiaOutput() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315ConDiaOutput", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315ConDiaSlidewire() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315ConDiaSlidewire", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315ConDiaTC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315ConDiaTC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315DualmVConDia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315DualmVConDia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315DualRTDConDia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315DualRTDConDia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315DualTCConDia_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315DualTCConDia_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315mVConDia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315mVConDia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315mVConDia_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315mVConDia_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _315SWConDia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("315SWConDia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _3WIRERTD315() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("3WIRERTD315", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _3WIRERTD3151() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("3WIRERTD3151", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _4_Wire_Resistance() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("4 Wire Resistance", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _4_Wire_Resistance1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("4 Wire Resistance1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _error() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_error", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ansi_logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ansi_logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ANSIB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ANSIB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ANSIE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ANSIE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ANSIJ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ANSIJ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ANSIK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ANSIK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ANSIN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ANSIN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ANSIR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ANSIR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ANSIS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ANSIS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ANSIT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ANSIT", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ANSIU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ANSIU", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ANSIVx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ANSIVx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property big_play_black() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("big_play_black", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property big_play_green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("big_play_green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property big_record_black() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("big_record_black", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property big_record_no_dot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("big_record_no_dot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property big_record_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("big_record_red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property blank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("blank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property book119() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("book119", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property British_standard_logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("British_standard_logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BSE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BSJ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSJ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BSK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BSN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BSR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BSS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BST() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BST", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BSU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSU", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property BSVx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSVx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Colorselct() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Colorselct", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Colorselctup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Colorselctup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DINB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DINB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DINE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DINE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DINJ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DINJ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DINK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DINK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DINR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DINR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DINS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DINS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DINT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DINT", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DINU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DINU", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DINVx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DINVx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DM650_Ground_Loop_Warning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DM650 Ground Loop Warning", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property dm650_range_connection_diagram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dm650 range connection diagram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property dm650connectiondiagram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dm650connectiondiagram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DM650HM_Connection_Diagram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DM650HM Connection Diagram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DM650LP_Connection_Diagram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DM650LP Connection Diagram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DM650PM_Connection_Diagram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DM650PM Connection Diagram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DM650TM_Connection_Diagram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DM650TM Connection Diagram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DM650VI_Connection_Diagram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DM650VI Connection Diagram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property DM670_Connection_Diagram_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DM670 Connection Diagram,", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property download61() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("download61", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property download61_blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("download61_blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property download61_blue_no_arrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("download61_blue_no_arrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Drawing1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Drawing1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Drawing16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Drawing16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Dual_mV() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dual mV", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Dual_mV1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dual mV1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Dual_RTD__2_WIRE__No_Redundency() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dual RTD (2 WIRE) No Redundency", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Dual_RTD__2_WIRE__No_Redundency1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dual RTD (2 WIRE) No Redundency1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Dual_Thermocouple() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dual Thermocouple", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Dual_Thermocouple1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dual Thermocouple1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Dual_Thermocouple2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dual Thermocouple2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property example() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("example", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property example2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("example2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property exit2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exit2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property exit2_blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exit2_blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property floppy1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("floppy1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property floppy1_blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("floppy1_blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property french_standard_logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("french_standard_logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property german_standard_logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("german_standard_logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property good() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("good", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Ground_Loop_Warning_Images() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ground Loop Warning Images", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Ground_Loop_Warning_Images1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ground Loop Warning Images1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property groundloopwarning670tm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("groundloopwarning670tm", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property home() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("home", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property HTR200() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HTR200", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property iec_logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iec_logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property iec_logo_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iec_logo_small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IEC_logo1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IEC_logo1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IEC_Logo2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IEC_Logo2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IECE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IECE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IECJ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IECJ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IECK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IECK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IECN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IECN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IECR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IECR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IECS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IECS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IECT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IECT", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IECU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IECU", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IECVx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IECVx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property japanese_stand_logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("japanese_stand_logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property JISB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("JISB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property JISE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("JISE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property JISJ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("JISJ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property JISK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("JISK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property JISR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("JISR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property JISS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("JISS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property JIST() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("JIST", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property JISU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("JISU", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property JISVx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("JISVx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property load_md() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("load_md", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property magnifier13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("magnifier13", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property minmaxbutton() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("minmaxbutton", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property minmaxbutton_blk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("minmaxbutton_blk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property mV() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mV", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property mV1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mV1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property New_VALNOTRA1605_Drawings() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("New VALNOTRA1605 Drawings", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NFEB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NFEB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NFEE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NFEE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NFEJ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NFEJ", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NFEK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NFEK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NFER() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NFER", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NFES() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NFES", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NFET() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NFET", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NFEU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NFEU", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NFEVx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NFEVx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NOSTANDARD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NOSTANDARD", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property nostate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nostate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property player4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("player4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property player4_green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("player4_green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property position_A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("position_A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property position_A1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("position_A1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property position_A2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("position_A2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property power26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("power26", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property power26_amber() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("power26_amber", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property power26_green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("power26_green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property power26_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("power26_red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Presentation_Background_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Presentation Background 1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property printer11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("printer11", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property printer11_blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("printer11_blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property question3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("question3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property question3blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("question3blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property record8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("record8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property record8red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("record8red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property record8withoutcircle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("record8withoutcircle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property redo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("redo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property relaybutton_blk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("relaybutton_blk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reset_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reset_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reset_1_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reset_1_red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reset_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reset_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reset_2_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reset_2_red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reset_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reset_3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reset_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reset_4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia__latched_low_alarm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia__latched_low_alarm", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_band_inside() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_band_inside", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_band_outside() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_band_outside", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_high_alarm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_high_alarm", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_high_control() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_high_control", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_key() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_key", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_lat_key() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_lat_key", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_lat_key1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_lat_key1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_latched_band_inside() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_latched_band_inside", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_latched_band_outside() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_latched_band_outside", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_latched_high_alarm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_latched_high_alarm", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_latched_high_control() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_latched_high_control", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_latched_low_alarm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_latched_low_alarm", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_latched_low_control() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_latched_low_control", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_low_alarm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_low_alarm", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rly_dia_low_control() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rly_dia_low_control", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA160_Switches_A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA160 Switches A", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA160_Switches_A1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA160 Switches A1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA160_Switches_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA160 Switches B", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA160_Switches_C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA160 Switches C", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA160_Switches_D() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA160 Switches D", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1600T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1600T", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1605_Ground_Loop_Warning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1605 Ground Loop Warning", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1605P_Connection_Diagram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1605P_Connection_Diagram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1605TH_Connection_Diagram() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1605TH_Connection_Diagram", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1630() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1630", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1720_SW_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1720_SW_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1720_SW_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1720_SW_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1720_SW_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1720_SW_3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1720_SW_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1720_SW_4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1720_SW_5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1720_SW_5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1720_SW_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1720_SW_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1720_SW_7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1720_SW_7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA1720_SW_8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA1720_SW_8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA206P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA206P", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA206P_menu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA206P_menu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA206TC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA206TC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property valnotra310_error() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("valnotra310 error", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VALNOTRA710() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VALNOTRA710", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Slidewire() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Slidewire", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Slidewire1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Slidewire1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property stateoff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stateoff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property stateon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stateon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property status_about_back_081116() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("status_about_back_081116", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property status_about_back_081116_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("status_about_back_081116_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property statuslogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("statuslogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property StatusOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StatusOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property StatusOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StatusOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property synchronization5_black() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("synchronization5_black", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property synchronization5_black_90() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("synchronization5_black_90", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property synchronization5_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("synchronization5_red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property synchronization5_red_90() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("synchronization5_red_90", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property teacherreading() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("teacherreading", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property teacherreading_red() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("teacherreading_red", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property temperature_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("temperature_icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Thermocouple() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Thermocouple", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Thermocouple1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Thermocouple1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property tools() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tools", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property tools_colour() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tools_colour", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TTC200() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TTC200", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TTR200() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TTR200", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property undo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("undo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property unionflag() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("unionflag", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property upload36() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("upload36", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property upload36_blue_no_arrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("upload36_blue_no_arrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property upload36_blue_no_arrow1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("upload36_blue_no_arrow1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property warningheader() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("warningheader", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property warningheader1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("warningheader1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property welcome() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("welcome", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
