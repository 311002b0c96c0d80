' Holds the form's log storage, chart series and parsing state, plus its construction and
' disposal; the log arrays are sized alike, so one index addresses the matching slot in each.
Imports System.Management
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private log_Seconds(5100) As Byte
    ''' <summary>
    ''' An upper bound of 5100 gives each array 5101 elements, indices 0 through 5100.
    ''' </summary>
    Private log_year(5100) As Byte
    Private log_day(5100) As Byte
    Private log_month(5100) As Byte
    Private log_minutes(5100) As Byte
    Private log_hours(5100) As Byte
    Private log_PV(5100) As Decimal
    Private log_alarm_flag(5100) As Byte
    Private PV As Series = New Series
    Private status As Series = New Series

    Dim increment As Integer = 0
    Dim readingLogs As Boolean = False
    ''' <summary>
    ''' Only lowercase letters, digits, space and the listed punctuation appear here; uppercase
    ''' letters are absent.
    ''' </summary>
    Private allowedChars As String = "abcdefghijklmnopqrstuvwxyz 0123456789.*-:;+"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base Dispose runs even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
