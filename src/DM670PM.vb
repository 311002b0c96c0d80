' Holds the form's shared state (parallel per-record log arrays, two chart series, a model number,
' a character set and a preset flag) and disposes the designer's component container.
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel


Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form

    '--------------------------------------------
    ' variables
    '--------------------------------------------
    Dim log_Seconds(0 To 3700) As Byte
    ''' <summary>
    ''' All log arrays share one index per record, and the bounds 0 To 3700 give 3701 slots each.
    ''' </summary>
    Dim log_year(0 To 3700) As Byte
    Dim log_day(0 To 3700) As Byte
    Dim log_month(0 To 3700) As Byte
    Dim log_minutes(0 To 3700) As Byte
    Dim log_hours(0 To 3700) As Byte
    Dim log_Pressure(0 To 3700) As Decimal
    Dim log_Temperature(0 To 3700) As Decimal
    Dim log_alarm_flag(0 To 3700) As Byte
    Dim PV As New Series
    Dim status As New Series
    Dim TX_model_int As Integer = 1 'DM670PM
    Dim allowedChars As String = "abcdefghijklmnopqrstuvwxyz 0123456789.*-:;"
    Private PresetOperation As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is still disposed even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
