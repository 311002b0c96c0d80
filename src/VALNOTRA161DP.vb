' Declares the per-instance state of a partial class whose constructor only runs
' InitializeComponent; every field starts at its type default (False, Nothing or zero) until other
' code of the class assigns it.
Imports System.IO.Ports.SerialPort
Imports System.Data.Common
Imports System.Drawing.Brushes
Imports System.Math
Imports System.Runtime.InteropServices


Partial Public Class VALNOTRA161DP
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
    Dim my_units_1 As String
    Dim my_units_2 As String
    Public PresentTab As Byte
    Public setup As Boolean
    Private CallingForm As Object
    ''' <summary>
    ''' The array stays Nothing until assigned, so indexing it earlier throws
    ''' NullReferenceException.
    ''' </summary>
    Private mlabel() As Label
    Dim ConnectedTodevice As Boolean
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim max_process_1 As Decimal
    Dim min_process_1 As Decimal
    Dim max_process_2 As Decimal
    Dim min_process_2 As Decimal
    Dim out_High_process_1 As Decimal
    Dim out_High_process_2 As Decimal
    Dim out_Low_process_1 As Decimal
    Dim out_Low_process_2 As Decimal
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

    ''' <summary>
    ''' DebuggerNonUserCode lets the debugger step over this constructor under Just My Code;
    ''' InitializeComponent must run before any control is touched.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
