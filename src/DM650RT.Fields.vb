' Declares a Windows Forms window's fields: log arrays, two chart series created with the form,
' and a character list, plus the constructor and the disposal that releases designer components.
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class DM650RT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In VB the bound 5100 is the upper index, so each log array holds 5101 elements, indices 0 to
    ''' 5100.
    ''' </summary>
    Dim log_Seconds(5100) As Byte
    Dim log_year(5100) As Byte
    Dim log_day(5100) As Byte
    Dim log_month(5100) As Byte
    Dim log_minutes(5100) As Byte
    Dim log_hours(5100) As Byte
    Dim log_PV(5100) As Decimal
    Dim log_alarm_flag(5100) As Byte

    Dim PV As New Windows.Forms.DataVisualization.Charting.Series
    Dim status As New Windows.Forms.DataVisualization.Charting.Series

    Dim allowedChars As String = "abcdefghijklmnopqrstuvwxyz 0123456789.*-:;"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the components throws, and
        ' components are disposed only when disposing is True.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
