' Holds the form's record log as parallel arrays plus chart series and a reading flag. The
' constructor builds the designer controls, and Dispose releases them.
Imports System.IO.Ports
Imports System.ComponentModel

Partial Public Class DM650HM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The log_ arrays are parallel: the same index in each is one record, with 5101 slots (0 to
    ''' 5100).
    ''' </summary>
    Dim log_Seconds(0 To 5100) As Byte
    Dim log_year(0 To 5100) As Byte
    Dim log_day(0 To 5100) As Byte
    Dim log_month(0 To 5100) As Byte
    Dim log_minutes(0 To 5100) As Byte
    Dim log_hours(0 To 5100) As Byte
    Dim log_RH(0 To 5100) As Decimal
    Dim log_Ta(0 To 5100) As Decimal
    Dim log_alarm_flag(0 To 5100) As Byte
    Dim PV As New System.Windows.Forms.DataVisualization.Charting.Series
    Dim status As New System.Windows.Forms.DataVisualization.Charting.Series
    Dim log_PV(0 To 5100) As Decimal
    Dim s As New System.Windows.Forms.DataVisualization.Charting.Series
    Dim increment As Integer = 0
    Dim readingLogs As Boolean = False
    Dim allowedChars As String = "abcdefghijklmnopqrstuvwxyz 0123456789.*-:;"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, as on the finalizer path, only the base class is disposed.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally, so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
End Class
