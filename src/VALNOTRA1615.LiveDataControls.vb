' Partial Windows Forms form class, marked as designer-generated, that holds the form's controls
' and its private working state. The Dispose override releases the designer's component container
' before the base form tears down its window. The WithEvents fields are the panels, labels,
' buttons, tab pages and tool strip items placed on the form. The fields after them hold run-time
' flags, strings and counters that the form's other methods share.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1615
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>Disposing the form disposes its components, so its timers stop with it.</summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the component
        ' container throws, so the window handle and child controls are released either way.
        Try
            ' Managed components are only touched when disposing is True, meaning Dispose was
            ' called in code. When the call comes from the finalizer, disposing is False and only
            ' the base runs. The Nothing check covers a form whose designer never created a
            ' component container.
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' The base Form.Dispose releases the window handle and the controls in the form's
            ' Controls collection.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Because the field is declared WithEvents, any Handles clause in the class stays attached to
    ''' whichever control the field currently holds. Assigning a new control to the field moves
    ''' those handlers to it.
    ''' </summary>
    Friend WithEvents Panel_USB_Connected_Data As System.Windows.Forms.Panel
    Friend WithEvents PanelLiveData As System.Windows.Forms.Panel
    Friend WithEvents lblSensorB As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' The four tab pages declared here are Sensor, ProcessScaling, Output and DataLog. Which
    ''' controls sit on which page is set where the controls are added, not by these declarations.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents Sensor As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel

    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents ButtonSensorAHigh As System.Windows.Forms.Button
    Friend WithEvents buttonSensorALow As System.Windows.Forms.Button
    Friend WithEvents Panel_sensor_b As System.Windows.Forms.Panel
    Friend WithEvents butSenBBurnLow As System.Windows.Forms.Button
    Friend WithEvents butSenBBurnHigh As System.Windows.Forms.Button
    Friend WithEvents lblSenBFail As System.Windows.Forms.Label
    Friend WithEvents lblSenBOffset As System.Windows.Forms.Label
    Friend WithEvents SensorAFailLabel As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ConnectionDiagramButton As System.Windows.Forms.Button
    Friend WithEvents Panel_TC_Select As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel_Res_wires As System.Windows.Forms.Panel

    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel_RTD_Ohms_Select As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its lbl prefix, this field is a ListView, so it holds ListViewItem rows rather than
    ''' a single Text value.
    ''' </summary>
    Friend WithEvents lblSensor_Range As System.Windows.Forms.ListView
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ProcessScaling As System.Windows.Forms.TabPage

    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblOhmsNote As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents LblProfileInUnits As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label

    Friend WithEvents PanelTempWizard As System.Windows.Forms.Panel
    Friend WithEvents DegC2DegRunit As System.Windows.Forms.Button
    Friend WithEvents DegC2DegFunits As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DegC2K As System.Windows.Forms.Button
    Friend WithEvents DegC2DegR As System.Windows.Forms.Button
    Friend WithEvents DegC2DegF As System.Windows.Forms.Button
    Friend WithEvents LblTempWizard As System.Windows.Forms.Label
    Friend WithEvents DegC2DegC As System.Windows.Forms.Button
    Friend WithEvents Output As System.Windows.Forms.TabPage
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel_Loop_Preset As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    ''' <summary>
    ''' SaveAllDataToPC, ButtonResetCalDate and ButtonResetOperationData are plain Button fields.
    ''' What each one does comes only from the handlers bound to their Click events.
    ''' </summary>
    Friend WithEvents SaveAllDataToPC As System.Windows.Forms.Button
    Friend WithEvents ButtonResetCalDate As System.Windows.Forms.Button
    Friend WithEvents ButtonResetOperationData As System.Windows.Forms.Button
    Friend WithEvents Label86 As System.Windows.Forms.Label

    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label

    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents ButtonReadHistory As System.Windows.Forms.Button
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents DataLog As System.Windows.Forms.TabPage
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ClearLoggedData As System.Windows.Forms.Button
    Friend WithEvents Label68 As System.Windows.Forms.Label

    Friend WithEvents ButtonReadLog As System.Windows.Forms.Button
    Friend WithEvents PanelCal As System.Windows.Forms.Panel

    Friend WithEvents ResetCal As System.Windows.Forms.Button
    Friend WithEvents LoadCal As System.Windows.Forms.Button
    Friend WithEvents SaveCal As System.Windows.Forms.Button

    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtCalSample_1 is the only TextBox declared in this file. Its text comes in as a string, so
    ''' any numeric use needs a conversion that can fail on non-numeric input.
    ''' </summary>
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset0_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal20_0mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4_0mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents ButtonCal0mV As System.Windows.Forms.Button
    Friend WithEvents ButtonCal200mV As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ButtonCal10000R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal2000R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal500R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal50R As System.Windows.Forms.Button
    Friend WithEvents ButtonCalmV As System.Windows.Forms.Button
    Friend WithEvents ButtonCalResistance As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    ''' <summary>
    ''' The tool strip fields are one ToolStripButton and nine ToolStripSeparator items. The
    ''' numbering of the separators does not match their order of declaration, so it says nothing
    ''' about their display order.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator


    ''' <summary>
    ''' Unsigned 64-bit counter that starts at 0. Even at one increment per minute it has far more
    ''' range than any run could use.
    ''' </summary>
    Private minutes_elapsed As ULong
    'the read routine only happens once a minute and the count is looked up. used for datalog.
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean

    Private edit_sensor As Boolean

    ''' <summary>
    ''' String fields such as filename start as Nothing, not as an empty string. Code that reads
    ''' them before assigning them must allow for Nothing.
    ''' </summary>
    Private filename As String

    ''' <summary>
    ''' logTimer and logRate are Integer fields that start at 0. A rate of 0 must be handled by any
    ''' code that divides by it or counts down to it.
    ''' </summary>
    Private logTimer As Integer
    Private logRate As Integer
    Private my_time As String
    Private my_date As String
    ''' <summary>
    ''' Lin_Type is a Byte, so whatever codes it holds must fit in the range 0 to 255.
    ''' </summary>
    Private Lin_Type As Byte

    ''' <summary>
    ''' PresentTab and setup are Public, so code outside this form can read and change them
    ''' directly.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    ''' <summary>
    ''' In VB a single As clause applies to every name in the list, so all three of these fields are
    ''' Byte. That limits each count to 255.
    ''' </summary>
    Public max_segments, max_poly_coefficients, max_X_Y_coefficients As Byte
    ''' <summary>
    ''' Because CallingForm is typed Object, any member accessed through it is resolved only at run
    ''' time. A missing member therefore fails at run time, not at compile time.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' The array has no declared size, so it is Nothing until it is ReDim'd or assigned. Indexing
    ''' it before then throws.
    ''' </summary>
    Private mlabel() As System.Windows.Forms.Label
    ''' <summary>
    ''' ConnectedTodevice starts as False, so the form begins in the not-connected state until other
    ''' code sets it.
    ''' </summary>
    Private ConnectedTodevice As Boolean
    Private Data_9 As String
    Private Data_10 As String
    Private temp_srt As String
    ''' <summary>
    ''' itm holds one ListViewItem at a time and starts as Nothing. It is of the item type that
    ''' lblSensor_Range uses for its rows.
    ''' </summary>
    Private itm As ListViewItem
    Private SV_units As String
    Private temperature_mode As Boolean

    Private sensor_rangeText As String
    ''' <summary>
    ''' process_mode is a Byte that starts at 0, so 0 is the mode in effect until something assigns
    ''' another value.
    ''' </summary>
    Private process_mode As Byte

End Class
