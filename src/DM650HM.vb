' Declares one part of the DM650HM Windows Forms form: the labels, buttons, text boxes, combo
' boxes, numeric spinners, panels and tab pages it holds, and a set of Boolean, Decimal, Integer,
' String, Byte and Object fields that carry the form's state. The controls are declared
' WithEvents, so methods with Handles clauses can bind to their events, while the plain fields are
' reachable only inside the class, apart from PresentTab and setup.
Imports System.Management
Imports System.Threading
Imports System.Runtime.InteropServices.Marshal
Imports DotNetUpdater
Imports System
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.ComponentModel
Imports System.Data
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic
Imports System.Runtime.Serialization.Formatters.Binary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DM650HM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Visual Basic wraps each WithEvents field in a property, so assigning a new control instance
    ''' detaches any Handles-bound handlers from the old control and attaches them to the new one.
    ''' Friend access lets any code in the same assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents Temperature_reading As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Reading_temp_diff As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ReadDate As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ReadTime As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents SetPassKeyButton As System.Windows.Forms.Button
    Friend WithEvents ReadID As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' The order in which the four password spinners are declared does not affect tab order or
    ''' layout. Tab order follows each control's TabIndex, and stacking order follows its position
    ''' in the parent's Controls collection.
    ''' </summary>
    Friend WithEvents NumericUpDownPassword4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPassword3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPassword2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPassword1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents SetTagContactButton As System.Windows.Forms.Button
    Friend WithEvents ReadTagButton As System.Windows.Forms.Button
    Friend WithEvents ReadTag As System.Windows.Forms.TextBox
    Friend WithEvents ReadWebAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LabelMaximumDeviceReading As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents clrMaxMin As System.Windows.Forms.Button
    Friend WithEvents LabelMinDeviceReading As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LabelAlertHeader As System.Windows.Forms.Label
    Friend WithEvents LabelRangeHeader As System.Windows.Forms.Label
    Friend WithEvents cboMasterVariable As System.Windows.Forms.ComboBox
    Friend WithEvents AdvancedModeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LabelDisplayMenu As System.Windows.Forms.Label
    Friend WithEvents ResetRangesButton As System.Windows.Forms.Button
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents RangedTablePanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ComboBoxMsgA0 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCopyRange5 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange4 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange3 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange2 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange1 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange0 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, the same type as the display_min, display_max, in_min and
    ''' in_max fields below. Values can therefore be assigned between them without conversion or
    ''' rounding, but assigning a Value outside a spinner's Minimum and Maximum throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents NumericUpDownRange7_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange6_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange5_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange4_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange3_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange2_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange1_C As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRange7 As System.Windows.Forms.Label
    Friend WithEvents lblRange5 As System.Windows.Forms.Label
    Friend WithEvents lblRange4 As System.Windows.Forms.Label
    Friend WithEvents lblRange3 As System.Windows.Forms.Label
    Friend WithEvents lblRange2 As System.Windows.Forms.Label
    Friend WithEvents lblRange0 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMsgB7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRange1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMsgA7 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A LinkLabel raises LinkClicked when its link area is clicked, so a handler for that event is
    ''' what responds to the link rather than one for Click.
    ''' </summary>
    Friend WithEvents LinkLabelLongLatSite As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ButtonWriteCoordianates As System.Windows.Forms.Button
    Friend WithEvents ButtonGetCoordianates As System.Windows.Forms.Button
    Friend WithEvents TextBoxLongitude As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLatitude As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblRangeUnit As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ButtonConDiagram As System.Windows.Forms.Button
    Friend WithEvents ButtonDisplayTest As System.Windows.Forms.Button

    ''' <summary>
    ''' Each private field starts at its type's default when the form is constructed: False for
    ''' every Boolean, 0 for the Decimal, Integer and Byte fields, and Nothing for the String,
    ''' Object and array fields. Code reading a String field before it is set must therefore allow
    ''' for Nothing.
    ''' </summary>
    Private connection As Boolean
    ''' <summary>
    ''' Decimal holds base-10 values exactly, so a bound such as 0.1 is stored without the binary
    ''' rounding a Double would introduce. Comparisons against these bounds are therefore exact.
    ''' </summary>
    Private display_min As Decimal
    Private display_max As Decimal
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    Private my_filename As String
    Private filename As String
    ''' <summary>
    ''' PresentTab and setup are Public, so any code holding a reference to the form can read or
    ''' change them. PresentTab is a Byte and accepts only 0 through 255; assigning a variable
    ''' outside that range throws OverflowException under Visual Basic's default overflow checking.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Private display_temperature As Boolean
    ''' <summary>
    ''' Declared As Object, so calling members on it is late bound when Option Strict is Off and
    ''' does not compile when Option Strict is On.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' This array is declared without bounds, so it stays Nothing until ReDim or an assignment
    ''' gives it elements. Indexing it before then throws NullReferenceException.
    ''' </summary>
    Private mlabel() As Label
    Private ConnectedTodevice As Boolean
    Private Mode As String
    Private input_units As String
    Private last_log As Integer
    Private chart_log_No As Integer
    Private sensor_rangeText As String
    Private process_mode As Byte
    Private in_min As Decimal
    Private in_max As Decimal
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Private sync As Boolean

End Class
