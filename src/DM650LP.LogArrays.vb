' Keeps equally sized per-record log arrays, two chart series and a character set for the form,
' with setup and disposal of the designer components.
Imports System.IO.Ports
Imports System.Xml.XPath

Partial Public Class DM650LP
    Inherits System.Windows.Forms.Form

    Dim log_Seconds(5100) As Byte
    ''' <summary>
    ''' A bound of 5100 gives each log array 5101 slots, indices 0 to 5100.
    ''' </summary>
    Dim log_year(5100), log_day(5100), log_month(5100), log_minutes(5100), log_hours(5100) As Byte
    Dim log_PV(5100) As Decimal
    Dim log_alarm_flag(5100) As Byte
    Dim PV As New System.Windows.Forms.DataVisualization.Charting.Series
    Dim status As New System.Windows.Forms.DataVisualization.Charting.Series
    Dim allowedChars As String = "abcdefghijklmnopqrstuvwxyz 0123456789.*-:;"

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so the base form is disposed even if component disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
