' Holds the form's parallel per-record log arrays, the two chart series and a character whitelist,
' and builds and disposes the form.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class DM650VI
    Inherits Form

    'Required by the Windows Form Designer

    'Charting the Log
    Dim log_Seconds(5100) As Byte
    ''' <summary>
    ''' Upper bound 5100 gives 5101 slots, indices 0 to 5100, each aligned with log_Seconds.
    ''' </summary>
    Dim log_year(5100) As Byte
    Dim log_day(5100) As Byte
    Dim log_month(5100) As Byte
    Dim log_minutes(5100) As Byte
    Dim log_hours(5100) As Byte
    Dim log_PV(5100) As Decimal
    Dim log_alarm_flag(5100) As Byte

    Dim PV As New Series
    Dim status As New Series
    ''' <summary>
    ''' Holds lowercase letters only, plus space, digits and the listed punctuation.
    ''' </summary>
    Dim allowedChars As String = "abcdefghijklmnopqrstuvwxyz 0123456789.*-:;"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
