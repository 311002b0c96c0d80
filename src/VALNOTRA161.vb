Imports System.Drawing.Printing
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA161
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first. Every WithEvents control field below is Nothing until it
    ''' creates and assigns it, and Handles clauses only hook events once a field holds an object.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Form dispose run even if disposing the designer components
        ' throws, so the window handle is still released.
        Try
            ' disposing is False when called from the finalizer, and managed objects must not be
            ' touched then. components stays Nothing when the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CalCH1_4mA As System.Windows.Forms.Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Class-level Dim fields are Private and start at their defaults: Boolean False, String
    ''' Nothing rather than an empty string, Decimal 0.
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
    Dim my_units_1 As String
    Dim my_units_2 As String
    'the following are used for the processing of the data
    '*****************************************************************************************************************
    Public PresentTab As Byte
    Public setup As Boolean 'this variable is used to determine if the setup page should be displayed

    ''' <summary>
    ''' Because this is typed As Object, members called through it are bound at run time. A wrong
    ''' name or missing member fails only when the call runs, not at compile time.
    ''' </summary>
    Dim CallingForm As Object 'creating a variable CallingForm so that other varibles can be called from


    ''' <summary>
    ''' This array is Nothing until it is assigned or ReDim'd, and indexing it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean      '' TRUE if unit connected 

    ''' <summary>
    ''' Both limits start at 0. A span computed as in_max minus in_min is 0 until they are set, and
    ''' Decimal division by that span throws DivideByZeroException.
    ''' </summary>
    Dim in_min As Decimal      ' input minimum
    Dim in_max As Decimal      ' input max
    Dim max_process_1 As Decimal      ' maximum process value or 20mA
    Dim min_process_1 As Decimal      ' minimum process value or 4mA
    Dim max_process_2 As Decimal      ' maximum process value or 2dp
    Dim min_process_2 As Decimal      ' minimum process value or 2dp
    Dim out_High_process_1 As Decimal
    Dim out_High_process_2 As Decimal
    Dim out_Low_process_1 As Decimal
    Dim out_Low_process_2 As Decimal
    ''' <summary>
    ''' These strings stay Nothing until assigned. Concatenation with &amp; treats Nothing as empty,
    ''' but calling a String method on one throws NullReferenceException.
    ''' </summary>
    Dim Data_1 As String 'displayed data in the Local programming window 
    Dim Data_2 As String 'displayed data in the Local programming window
    Dim Data_3 As String 'displayed data in the Local programming window
    Dim Data_4 As String 'displayed data in the Local programming window
    Dim Data_5 As String 'displayed data in the Local programming window
    Dim Data_6 As String 'displayed data in the Local programming window
    Dim Data_7 As String 'displayed data in the Local programming window
    Dim Data_8 As String 'displayed data in the Local programming window
    Dim Data_9 As String 'displayed data in the Local programming window
    Dim Data_10 As String 'displayed data in the Local programming window

    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim recordicon As Boolean

    Dim sync As Boolean
    '*****************************************************************************************************************
End Class
