' Declares the form's fixed-size log arrays, two chart series and a few setting fields, along with
' the constructor and the Dispose override.
Imports System
Imports System.IO.Ports
Imports System.ComponentModel

Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form

#Region "Declaration of Global Variables"

    ''' <summary>
    ''' Visual Basic array declarations give the upper bound, so each log array holds 3701 entries,
    ''' indices 0 to 3700.
    ''' </summary>
    Private log_Seconds(3700) As Byte

    Private log_year(3700) As Byte
    Private log_day(3700) As Byte
    Private log_month(3700) As Byte
    Private log_minutes(3700) As Byte
    Private log_hours(3700) As Byte

    Private log_Pressure(3700) As Decimal
    Private log_Temperature(3700) As Decimal

    Private log_alarm_flag(3700) As Byte

    Private PV As New DataVisualization.Charting.Series
    Private status As New DataVisualization.Charting.Series

    Private decimalChange As Boolean = False

    Private allowedChars As String = "abcdefghijklmnopqrstuvwxyz 0123456789.*-:;"

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose always runs, even if disposing components
        ' throws; components are released only when disposing is True and the container exists.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
