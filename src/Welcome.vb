' Declares the main Welcome form's controls and the state it starts with: a menu strip with many
' nested menu items, open and save file dialogs, two timers, an updater object, two values read
' from the current user's registry, and a process array. Construction happens in two phases. The
' field initializers run first and create the updater and perform both registry reads. The
' constructor body then calls InitializeComponent, which creates the controls. The Microsoft.Win32
' import supplies Registry for those reads. Dispose releases the designer's component container
' before handing off to the base Form.
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Welcome
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control below is declared WithEvents, so any method with a Handles clause naming one
    ''' of these fields is attached when InitializeComponent assigns the field. If the field is
    ''' reassigned later, the handler moves to the new object. Friend makes these controls reachable
    ''' from any code in the same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' The file dialogs exist as form fields so that their settings persist between uses on the
    ''' same form instance, such as the last filter chosen.
    ''' </summary>
    Friend WithEvents LoadFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' These ToolStripMenuItem fields carry no logic of their own here. Their text, their nesting
    ''' under MenuStrip1 and their click wiring all come from InitializeComponent, so renaming one
    ''' means updating every Handles clause that names it.
    ''' </summary>
    Friend WithEvents FIELD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FIELD_INHEAD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FIELD_HEAD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DIN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA206P As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA206TC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TTR200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TTC200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TTR200V As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FIELD_DISPLAY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FIELD_PROBES As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FIELD_HUMIDITY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTR200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTR200V As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTR200TC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA710_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PT100Probe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA160_mA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DIN_LOOP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1603 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1610 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1636 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DIN_SINGLE_POWERED As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1600T As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1600VI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1600B As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1600F_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1620 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1630 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1633 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DIN_DUAL_POWERED As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1720 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DIN_TRIPS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1630_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1633_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1636_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1700_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1700 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DIN_DISPLAY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FIELD_TRIPS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PT100ProbeVolts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents STA206P As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BasicSetupToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdvancedSetupToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TemperatureConditionerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcessSignalConditionerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MODBUS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VELNOTRO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM3600ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TEMPERATUREToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PROCESSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TEMPERATUREToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PROCESSToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TemperatureToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PROCESSToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TEMPERTUREToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PROCESSToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1750 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1750ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1750AdvancedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1720ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1720AdvancedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThermocoupleProbe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1600F As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1600F_Frequency As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1800XR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1800XTC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Temperature_VALNOTRA180xR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcessVALNOTRA180xR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TEMPERATURESEM180xTC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1600FCounter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserCalibrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TurnOnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TurnOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1600F_Menu_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1600F_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1600F_Frequency_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1600FCounter_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Recovery As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdditionalProducts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA203WToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA206TH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstallDriversToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA160_V As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA160_M As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA161 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA161DP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA162 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA162DP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculatorPVToSignalSignalToPVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TemperatureConverterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OhmsLawCalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IconTestFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThermocoupleCableSearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so Tick handlers can change menu items
    ''' directly without Invoke. It fires only while it is enabled and the message loop is running.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RTDCalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Timer2 is independent of Timer1. Each has its own Interval and Enabled state, so stopping
    ''' one leaves the other running.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents CheckForUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1603I As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1603P As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1603TC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1605 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1605P As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1605TC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1605TH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1605W As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM3XX1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM3XX2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM3XX3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM3XX4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VolumeCalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickSelect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA206CWToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA210310ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA210310XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA210XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA310XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA210ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA310ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearSystemDefaultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM650 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM650TM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM650HM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM650PM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM650VI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM650LP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM650LC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM670 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM670TM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM670HM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM670PM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM670VI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM670LP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM670LC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1615ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA315ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA106P As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM650RT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA1400VI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PressureCalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VALNOTRA320ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NFC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM645ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM645LP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DM645TM As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The updater is created by a field initializer, so each Welcome instance owns its own
    ''' updater. It is constructed before InitializeComponent runs. If its constructor throws, the
    ''' form itself cannot be constructed.
    ''' </summary>
    Private updater As New DotNetUpdater.updater

    ''' <summary>
    ''' The path must begin with a valid root name such as HKEY_CURRENT_USER for Registry.GetValue
    ''' to accept it. Registry key names are case-insensitive, so the lowercase "software" still
    ''' matches. VB runs field initializers in textual order, so this declaration must stay above
    ''' the two reads below. Moved beneath them, those reads would receive Nothing instead of the
    ''' path. Because the field is Public, code can change it after construction, but the values
    ''' below have already been read by then.
    ''' </summary>
    Public keyName As String = "HKEY_CURRENT_USER\software\SysaRex"
    ''' <summary>
    ''' This is a field initializer, so the registry is read once, when the form is constructed and
    ''' before InitializeComponent runs. Later writes to the key are not seen by this instance.
    ''' Registry.GetValue returns Nothing when the SysaRex key itself is absent, and returns
    ''' False only when the key exists but the value does not. A first run can therefore yield
    ''' Nothing rather than False.
    ''' </summary>
    Public registeredValue = Registry.GetValue(keyName, "drivers_installed", False)
    ''' <summary>
    ''' Like registeredValue, this field has no As clause, so it is typed Object and holds whatever
    ''' GetValue returned: Nothing, False, or the stored registry data such as an Integer or String.
    ''' Code that compares it with True relies on late binding and conversion. For example, a stored
    ''' DWORD 1 converts to True, while a stored string that is not a number or a Boolean word fails
    ''' to convert at run time.
    ''' </summary>
    Public advanced_features = Registry.GetValue(keyName, "advanced features", False)


    ''' <summary>
    ''' A class-level Dim is Private, so only this form sees the array. It starts as Nothing until
    ''' some code assigns it, for example from a Process lookup, so code that reads it must allow
    ''' for Nothing.
    ''' </summary>
    Dim p() As Process

    ''' <summary>
    ''' This declares the Win32 GetAsyncKeyState function, which takes a virtual-key code. If the
    ''' key is currently held down, the high bit of the Short result is set, which makes the value
    ''' negative. For example, &amp;H8000 reads as -32768, so testing "&lt; 0" or "And &amp;H8000"
    ''' detects a held key. The low bit only reports a press since an earlier call and is not
    ''' dependable for that purpose.
    ''' </summary>
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short

    ''' <summary>
    ''' By the time this body runs, the updater and both registry values have already been
    ''' initialized. InitializeComponent then creates the controls and assigns the WithEvents fields
    ''' above, which attaches their Handles methods. Any code added here that touches a control must
    ''' come after this call, or the control's field is still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally guarantees that the base Form releases its window handle and child
        ' controls even if disposing the component container throws.
        Try
            ' When disposing is False, the call comes from the finalizer, and managed objects such
            ' as components must not be touched. components is Nothing when the form has no
            ' designer components, such as the timers, that need a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This always runs last, after this form's own cleanup, so the base class tears down
            ' after the derived class.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
