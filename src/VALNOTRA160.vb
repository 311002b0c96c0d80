' Designer half of a Windows Forms window that declares its controls and the form's own state
' fields, and disposes its component container when it closes. The controls fall into groups: four
' link groups, each with a source combo box and low range, high range and error signal spinners; a
' temperature and humidity offset panel; a calibration panel with low, mid and high RH steps; and
' an RH correction panel with preset values. The fields below the controls hold USB identifiers,
' busy and operation flags, decimal input and output ranges, ten data strings and several flags,
' all starting at their default values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA160
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list: its timers stop with it.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form releases its window handle even if disposing
        ' the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects such
            ' as the container must not be touched. The container is Nothing if the designer added
            ' no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' WithEvents lets event handlers in the other half of this partial class attach to these
    ''' controls through Handles clauses. This applies to every control field below.
    ''' </summary>
    Friend WithEvents Ch1Lowrange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lk1Source As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' The first channel has its own low range, high range and error signal spinners, separate from
    ''' the LK1 set.
    ''' </summary>
    Friend WithEvents Ch1HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LK1HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents LK1LowRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Ch1ErrorSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents LK1ErrorSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' PanelLink4, PanelLink3 and PanelLink2 each declare the same set of controls: a source combo
    ''' box, error signal, high range and low range spinners, and their labels. Any change to one
    ''' link group should be matched in the others.
    ''' </summary>
    Friend WithEvents PanelLink4 As System.Windows.Forms.Panel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Lk4Source As System.Windows.Forms.ComboBox
    Friend WithEvents LK4ErrorSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents LK4HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents LK4LowRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents PanelLink3 As System.Windows.Forms.Panel
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Lk3Source As System.Windows.Forms.ComboBox
    Friend WithEvents LK3ErrorSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents LK3HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents LK3LowRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents PanelLink2 As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Lk2Source As System.Windows.Forms.ComboBox
    Friend WithEvents LK2ErrorSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents LK2HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents LK2LowRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents PanelLink1 As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' The offset panel holds one spinner for temperature and one for humidity.
    ''' </summary>
    Friend WithEvents PanelOffset As System.Windows.Forms.Panel
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TemperatureOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents HumidityOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' Calibration is a tool strip button, separate from PanelCalibration, whose controls follow.
    ''' </summary>
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCalibration As System.Windows.Forms.Panel
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' There are input boxes for the mid and low RH steps, but an output box only for the low step.
    ''' </summary>
    Friend WithEvents Mid_RH_In As System.Windows.Forms.TextBox
    Friend WithEvents Low_RH_Out As System.Windows.Forms.TextBox
    Friend WithEvents Low_RH_In As System.Windows.Forms.TextBox
    Friend WithEvents Cal_high_RH As System.Windows.Forms.Button
    Friend WithEvents Cal_Mid_RH As System.Windows.Forms.Button
    Friend WithEvents Cal_Low_RH As System.Windows.Forms.Button
    ''' <summary>
    ''' Each of the low, mid and high calibration buttons has a matching sample spinner.
    ''' </summary>
    Friend WithEvents LowRH_sample As System.Windows.Forms.NumericUpDown
    Friend WithEvents MidRH_sample As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighRH_sample As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonRH_Correction As System.Windows.Forms.Button
    Friend WithEvents PanelCorrectRH As System.Windows.Forms.Panel
    Friend WithEvents NumericUpDownPreset_Ta As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPreset_RH As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each preset check box is paired with a spinner: Preset_Ta with NumericUpDownPreset_Ta, and
    ''' PresetRH with NumericUpDownPreset_RH.
    ''' </summary>
    Friend WithEvents Preset_Ta As System.Windows.Forms.CheckBox
    Friend WithEvents PresetRH As System.Windows.Forms.CheckBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Raw_Temp As System.Windows.Forms.TextBox
    Friend WithEvents Raw_RH As System.Windows.Forms.TextBox
    Friend WithEvents ButtonresetCorrection As System.Windows.Forms.Button

    ''' <summary>
    ''' These are constants of type Long written in hexadecimal and can't be changed at run time.
    ''' </summary>
    Private Const VendorID As Long = &H2047
    Private Const ProductID As Long = &H8A1

    Private USB_Busy As Boolean 'Thread variable -- True when thread is running
    Private Active_operation As Boolean
    ''' <summary>
    ''' Because it is typed Object, any member access on CallingForm is late bound and resolved only
    ''' at run time.
    ''' </summary>
    Private CallingForm As Object

    ''' <summary>
    ''' The array has no size until it is ReDimmed, so indexing it before then throws.
    ''' </summary>
    Dim mlabel() As Label 'Dynamic array

    Dim ConnectedTodevice As Boolean
    ''' <summary>
    ''' The two input range pairs and two output range pairs are Decimal, so they start at zero
    ''' until they are assigned.
    ''' </summary>
    Dim inmin1 As Decimal
    Dim inmax1 As Decimal
    Dim inmin2 As Decimal
    Dim inmax2 As Decimal
    Dim outmin1 As Decimal
    Dim outmax1 As Decimal
    Dim outmin2 As Decimal
    Dim outmax2 As Decimal
    ''' <summary>
    ''' All ten data strings start as Nothing, not as empty strings.
    ''' </summary>
    Dim Data_1X As String
    Dim Data_2X As String
    Dim Data_3X As String
    Dim Data_4X As String
    Dim Data_5X As String
    Dim Data_6X As String
    Dim Data_7X As String
    Dim Data_8X As String
    Dim Data_9X As String
    Dim Data_10X As String
    ''' <summary>
    ''' As Byte values, the link selectors are limited to 0–255, and assigning anything outside that
    ''' range raises an overflow.
    ''' </summary>
    Dim CH1_link As Byte
    Dim CH2_Link As Byte
    Dim version As Integer
    Dim CHANNELS As String
    Dim myport As Array
    Dim DVM_mA_Sample As Single '//4940A
    Dim meters_polling As Integer
    Dim output_mA_str1 As String
    Dim trash As String
    Dim cal_running As Integer
    Dim relaybuf() As Byte
    Dim relaybank_one As Byte

    ''' <summary>
    ''' These fields have no As clause, so they are typed Object. Dual starts as a boxed Integer 1,
    ''' and the others start as Nothing.
    ''' </summary>
    Dim intResponse
    Dim SingTb
    Dim DualTb
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean
    Dim Sing
    Dim Dual = 1
End Class
