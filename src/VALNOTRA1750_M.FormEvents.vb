' Handles the life cycle of the two-channel configuration form. On load it sets hint texts, hides
' the monitoring and recording controls, fills the editors and opens the USB HID connection. A
' close started by the user is cancelled and turned into hiding this form and showing CallingForm
' again, so the form is kept rather than disposed. Only closes for other reasons reach FormClosed,
' which drops the HID link and stops Timer1 and Timerscan.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Threading
Imports System.Timers
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Math
Imports System.Diagnostics
Imports Microsoft.Win32
Imports System.Xml.Serialization
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Imports System.Management

Partial Public Class VALNOTRA1750_M
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when closing went ahead, which after the check in FormClosing means a reason other
    ''' than UserClosing, such as application exit or Windows shutdown.
    ''' </summary>
    Private Sub VALNOTRA1750_M_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        DisconnectFromHID()
        Timer1.Enabled = False
        Timerscan.Enabled = False

    End Sub

    Private Sub VALNOTRA1750_M_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' A user close (title-bar X, Alt+F4 or a Close call) is caught here; any other reason
        ' falls through, and the form closes normally with cleanup left to FormClosed.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True

        ' Both timers are stopped before DisconnectFromHID, the reverse of the order in
        ' FormClosed, and they stay stopped while the form is hidden.
        Timer1.Enabled = False
        Timerscan.Enabled = False

        DisconnectFromHID()
        Me.Hide()
        ' Shows the form that opened this one, if there is one. Clearing CallingForm afterwards
        ' means a later hidden close shows nothing unless CallingForm is set again.
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        CallingForm = Nothing

    End Sub

    'connect to USB device 
    Private Sub VALNOTRA1750_M_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' One ToolTip holds the hint text for every editor control. ShowAlways lets hints appear
        ' even when the form is not the active window.
        Dim SpeedTip As New ToolTip

        If HELP_ON Then
            ToolStripButtonHelp.Visible = True
        Else
            ToolStripButtonHelp.Visible = False
        End If
        SpeedTip.ShowAlways = True

        SpeedTip.SetToolTip(DampingRise1, "Set Channel one input damping rate in seconds per volt change for rising signal")
        SpeedTip.SetToolTip(DampingFall1, "Set Channel one input damping rate in seconds per volt change for falling signal ")
        SpeedTip.SetToolTip(DampingRise2, "Set Channel two input damping rate in seconds per volt change for rising signal")
        SpeedTip.SetToolTip(DampingFall2, "Set Channel two input damping rate in seconds per volt change for falling signal ")

        SpeedTip.SetToolTip(txtIn1ProcessUnits, "Enter channel one process units (up to 4 characters)")
        SpeedTip.SetToolTip(txtTagNumber1, "Enter Channel one tag Number (up to 20 characters)")
        SpeedTip.SetToolTip(txtIn2Processunits, "Enter channel two process units (up to 4 characters)")
        SpeedTip.SetToolTip(txtTagNumber2, "Enter channel two tag Number (up to 20 characters)")

        SpeedTip.SetToolTip(RadButtIn1mA, "Select channel one as mA process input")
        SpeedTip.SetToolTip(RadButtIn1Volts, "Select channel one as Voltage process input")
        SpeedTip.SetToolTip(RadButtIn2mA, "Select channel two as mA process input")
        SpeedTip.SetToolTip(RadButtIn2Volts, "Select channel two as  Voltage process input")

        SpeedTip.SetToolTip(DataGridChannel1, "User Linearisation/profiling channel one - Use data grid to enter up to 22 segments of (signal to process) variables")
        SpeedTip.SetToolTip(Segments1, "Select the number of segments required for user lin function channel one")
        SpeedTip.SetToolTip(DataGridChannel2, "User Linearisation/profiling channel two - Use data grid to enter up to 22 segments of (signal to process) variables")
        SpeedTip.SetToolTip(segments2, "Select the number of segments required for user lin function channel two")

        SpeedTip.SetToolTip(ProcessOut1low, "Select or enter channel one the low scale process output value")
        SpeedTip.SetToolTip(ProcessOut1high, "Select or enter channel one the high scale process output value")
        SpeedTip.SetToolTip(ProcessOut2Low, "Select or enter channel two the low scale process output value")
        SpeedTip.SetToolTip(ProcessOut2High, "Select or enter channel two the high scale process output value")

        SpeedTip.SetToolTip(RadButtOut1mA, "Select channel one mA output signal- full range (0 to 20) mA")
        SpeedTip.SetToolTip(RadButtOut1Volts, "Select channel one V output signal- full range (0 to 10) V")
        SpeedTip.SetToolTip(upDownOut1Low, "Select or enter channel one low scale output signal")
        SpeedTip.SetToolTip(UpDownOut1High, "Select or enter channel one high scale output signal")
        SpeedTip.SetToolTip(RadButtOut2mA, "Select channel two mA output signal- full range (0 to 20) mA")
        SpeedTip.SetToolTip(RadButtOut2Volts, "Select channel two V output signal- full range (0 to 10) V")
        SpeedTip.SetToolTip(UpDownOut2Low, "Select or enter channel two low scale output signal")
        SpeedTip.SetToolTip(UpDownOut2High, "Select or enter channel two high scale output signal")

        ' loading is True only across the ScanRate and panel settings below. It is cleared again
        ' before DefaultToEditor and ConfigToEditor run.
        loading = True
        SpeedTip.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1
        SpeedTip.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        SpeedTip.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray

        ScanRate.Value = 1

        ToolStripButtonScan.Visible = False

        Me.Text = VALNOTRA1750_MODEL & " " & VALNOTRA1750_TITLE
        Me.Text = VALNOTRA1750_TITLE

        ' Read and Write stay visible but start disabled, while READPROCESS is both disabled and
        ' hidden.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        READPROCESS.Enabled = False
        READPROCESS.Visible = False

        Panel3.Visible = False
        Panel4.Visible = False
        PresetInCh1.Visible = False
        PresetInCh2.Visible = False

        loading = False

        ' Editors are filled in order: DefaultToEditor first, then ConfigToEditor for channel 1
        ' and channel 2, chosen by the index argument.
        DefaultToEditor()
        ConfigToEditor(1)
        ConfigToEditor(2)

        DataGridChannel1.Visible = True
        Segments1.Visible = True
        lblsegments1.Visible = True
        DataGridChannel2.Visible = True
        segments2.Visible = True
        lblsegments2.Visible = True

        ' Resolution starts at its first entry. ConnectedTodevice is cleared before ConnectToHID,
        ' so the flag starts False for this attempt.
        CboResolution.SelectedIndex = 0
        ConnectedTodevice = False

        ' ConnectToHID receives the form itself, and USB_Busy is cleared once the call returns.
        ConnectToHID(Me)
        USB_Busy = False

    End Sub
End Class
