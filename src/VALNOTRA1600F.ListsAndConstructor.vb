' Holds the form's fixed relay action and sensor source lists, builds its designer controls, and
' frees them on disposal.
Imports System.IO.Ports

Partial Public Class VALNOTRA1600F
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim DualAction() As String = {"High Level Relay", "High Level Latched Relay", "Low Level Relay", "Low Level Latched Relay", "Pulse (Total A signal)", "Pulse (Total B signal)"}
    ''' <summary>
    ''' Same as DualAction minus the final Total B pulse entry, five items instead of six.
    ''' </summary>
    Dim SingleAction() As String = {"High Level Relay", "High Level Latched Relay", "Low Level Relay", "Low Level Latched Relay", "Pulse (Total A signal)"}
    Dim Dualsensor() As String = {"Rate(A)", "Total(A)", "Rate(B)", "Total(B)", "Rate Function", "Total function"}
    ''' <summary>
    ''' Keeps only the first two, channel A, entries of Dualsensor.
    ''' </summary>
    Dim singlesensor() As String = {"Rate(A)", "Total(A)"}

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
            ' Sits in Finally so base disposal still runs if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
