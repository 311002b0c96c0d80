' Declares a designer-generated part of a Windows Form that holds calibration controls as
' WithEvents fields: buttons and text boxes for CH1 and CH2 at 4mA and 20mA, Cal100R and Cal150R,
' a read button, and four timers. It also holds plain form-level flags, strings, numbers and the
' CallingForm reference. Any handlers for these fields would live in other parts of the same
' class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA162
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Form's dispose runs even if disposing the container throws.
        Try
            ' Only an explicit Dispose call (disposing True) releases the container; components
            ' stays Nothing when nothing was ever assigned to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; each field is Nothing until it is
    ''' assigned.
    ''' </summary>
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Cal150R As System.Windows.Forms.Button
    Friend WithEvents txtCal150R As System.Windows.Forms.TextBox
    Friend WithEvents Cal100R As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtCalSampleCH2 As System.Windows.Forms.TextBox
    Friend WithEvents PresetCH2_20mA As System.Windows.Forms.Button
    Friend WithEvents PresetCH2_4mA As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_20mA_CH2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_4mA_CH2 As System.Windows.Forms.TextBox
    Friend WithEvents CalCH2_20mA As System.Windows.Forms.Button
    Friend WithEvents CalCH2_4mA As System.Windows.Forms.Button
    Friend WithEvents txtCalSampleCH1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetCH1_20mA As System.Windows.Forms.Button
    Friend WithEvents PresetCH1_4mA As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_20mA_CH1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_4mA_CH1 As System.Windows.Forms.TextBox
    Friend WithEvents CalCH1_20mA As System.Windows.Forms.Button
    Friend WithEvents CalCH1_4mA As System.Windows.Forms.Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Class-level Dim fields are Private and start at their defaults: False, 0, or Nothing for
    ''' strings.
    ''' </summary>
    Dim connection As Boolean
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
    ''' <summary>
    ''' In VB.NET, As String applies to both names, so my_units_1 is a String too.
    ''' </summary>
    Dim my_units_1, my_units_2 As String
    ''' <summary>
    ''' Byte holds only 0 to 255, so any larger value assigned here overflows.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    ''' <summary>
    ''' Declared As Object, so member calls through CallingForm are late-bound.
    ''' </summary>
    Dim CallingForm As Object
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean
    ''' <summary>
    ''' The single As Decimal types all ten names.
    ''' </summary>
    Dim in_min, in_max, max_process_1, min_process_1, max_process_2, min_process_2, out_High_process_1, out_High_process_2, out_Low_process_1, out_Low_process_2 As Decimal
    Dim Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10 As String
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean
    Dim sync As Boolean
End Class
