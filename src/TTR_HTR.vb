' Declares the designer-generated half of a Windows Forms window. Its constructor builds the
' controls through InitializeComponent, and its Dispose override releases the designer's component
' container. Its fields hold mode flags, input and process ranges, ten data strings, print
' resources and two Win32 imports.
Imports System.IO
Imports System.Management
Imports Microsoft.Win32.SafeHandles
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TTR_HTR
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Form's Dispose run even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), not
            ' from finalization, and only when the designer created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    Private connection As Boolean
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    Private my_filename As String
    Private filename As String
    Private logTimer, logRate As Integer
    Private my_time As String
    Private my_date As String
    Private Lin_Type As Byte
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    Private CallingForm As Object
    Private mlabel() As Label
    Private ConnectedTodevice As Boolean
    Private in_min As Decimal
    Private in_max As Decimal
    Private input_units As String
    Private Mode As String
    Private min_process As Decimal
    Private max_process As Decimal
    Private deg_F As Byte
    Private Data_1 As String
    Private Data_2 As String
    Private Data_3 As String
    Private Data_4 As String
    Private Data_5 As String
    Private Data_6 As String
    Private Data_7 As String
    Private Data_8 As String
    Private Data_9 As String
    Private Data_10 As String

    ''' <summary>
    ''' WriteProfileStringA writes a key and value into a named section of the system profile, and
    ''' its ANSI alias marshals the strings as ANSI text.
    ''' </summary>
    Private Declare Function WriteProfileString Lib "kernel32" Alias _
    "WriteProfileStringA" (ByVal lpszSection As String, ByVal lpszKeyName _
    As String, ByVal lpszString As String) As Long

    ''' <summary>
    ''' SendMessageA takes a string lParam, so with the two constants below it can broadcast a
    ''' settings-change notice carrying a section name to every top-level window.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" Alias _
    "SendMessageA" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal _
    wParam As IntPtr, ByVal lparam As String) As IntPtr

    Private Const HWND_BROADCAST = &HFFFF&
    Private Const WM_WININICHANGE = &H1A&
    Private msrStreamToPrint As StreamReader
    Private mftPrintFont As Font
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Private sync As Boolean

End Class
