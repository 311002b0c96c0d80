' Declares the designer half of a Windows Forms form: the calibration controls, four timers, and
' the private and public state fields that the rest of the partial class works with. The
' constructor must run InitializeComponent before any of these WithEvents controls are used,
' because until then they hold Nothing and their Handles clauses are not wired. Dispose releases
' the designer's component container and then hands off to the base Form.
Imports System.ComponentModel
Imports System.ComponentModel.CategoryAttribute
Imports System.IO.Ports

Imports System.Management
Imports System.Threading
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1600B
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private withBlinkObject As Object

    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents PanelCalOutput As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' The calibration controls come in four sets. Each set has a Preset button, a Cal button and a
    ''' TxtCalData text box that share the same name suffix, so a new point should keep its three
    ''' names matched the same way.
    ''' </summary>
    Friend WithEvents ButtonPreset10_0V_1 As System.Windows.Forms.Button
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset0_0V_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_10_0V_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_0_0V_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset0_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10_0V_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0_0V_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    ''' <summary>
    ''' Because these timers are declared WithEvents, assigning a new Timer instance moves any
    ''' Handles-bound Tick handlers over to it.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Fields declared with Dim at class level are Private, so only this form's code can change
    ''' them, unlike the Public fields below.
    ''' </summary>
    Dim connection As Boolean
    Dim outputUnits As String

    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    Dim my_filename As String
    Dim filename As String
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time As String
    Dim my_date As String

    Dim Lin_Type As Byte

    ''' <summary>
    ''' These Public fields can be read and set by any other form that holds a reference to this
    ''' one.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean

    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    Dim CallingForm As Object
    Dim mlabel As Label()

    Dim ConnectedTodevice As Boolean

    ''' <summary>
    ''' Decimal keeps these range limits exact in base ten and avoids the rounding that Double would
    ''' introduce.
    ''' </summary>
    Dim inmin1 As Decimal
    Dim inmax1 As Decimal
    Dim outmin1 As Decimal
    Dim outmax1 As Decimal
    Dim input_units As String


    Dim min_process As Decimal
    Dim max_process As Decimal
    Dim Data_1 As String
    Dim Data_2 As String
    Dim Data_3 As String
    Dim Data_4 As String
    Dim Data_5 As String
    Dim Data_6 As String
    Dim Data_7 As String
    Dim Data_8 As String
    Dim Data_9 As String
    Dim Data_10 As String

    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean

    Dim sync As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the container throws, so
        ' the form's own resources are still released.
        Try
            ' The container is only disposed on explicit disposal, not from a finalizer, and it is
            ' skipped when no container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
