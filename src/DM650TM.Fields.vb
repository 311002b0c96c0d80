Partial Public Class DM650TM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    ''' <summary>
    ''' Each bound is an upper index, so every log array holds 5,101 readings (0 to 5100), one
    ''' shared index per reading.
    ''' </summary>
    Private log_Seconds(5100) As Byte
    Private log_year(5100) As Byte
    Private log_day(5100) As Byte
    Private log_month(5100) As Byte
    Private log_minutes(5100) As Byte
    Private log_hours(5100) As Byte
    Private log_PV(5100) As Decimal
    Private log_alarm_flag(5100) As Byte
    Private PV As New DataVisualization.Charting.Series
    Private status As New DataVisualization.Charting.Series
    ''' <summary>
    ''' Lowercase only, so uppercase letters are not in this set.
    ''' </summary>
    Private allowedChars As String = "abcdefghijklmnopqrstuvwxyz 0123456789.*-:;"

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
            ' Runs even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
