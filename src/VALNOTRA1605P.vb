' Declares the designer-generated half of a Windows Forms window. The constructor builds its
' controls through InitializeComponent, and Dispose releases the component container. The fields
' hold the panels, labels and text box, along with state flags, device configuration, logging,
' range and printing values that the form's other code shares.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1605P
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' Managed components are released only on an explicit Dispose (disposing True) and
            ' only when the container exists; the finalizer path skips them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its name, tag_label is an editable TextBox, not a Label.
    ''' </summary>
    Friend WithEvents tag_label As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel

    Dim connection As Boolean
    Private preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    Private my_filename As String
    Private filename As String
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time As String
    Dim my_date As String
    Dim my_units As String
    Public PresentTab As Byte
    Public setup As Boolean
    Dim CON As USB_FTDI.CONFIG_DATA
    Dim CallingForm As Object
    ''' <summary>
    ''' Declared without a size, mlabel stays Nothing until an array is assigned, so indexing it
    ''' earlier throws.
    ''' </summary>
    Dim mlabel() As System.Windows.Forms.Label
    Dim ConnectedTodevice As Boolean
    Dim in_min As Decimal
    Dim in_max As Decimal
    Dim max_process As Decimal
    Dim min_process As Decimal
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
    Private msrStreamToPrint As System.IO.StreamReader
    Private mftPrintFont As System.Drawing.Font
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Private sync As Boolean
End Class
