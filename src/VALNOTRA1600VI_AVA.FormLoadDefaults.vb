' Runs the lifecycle of the advanced setup form. On load it sets tooltips and hides the
' monitoring, recording and toolbar controls, with loading held True while clr_update runs. It
' then fills the shared TX_CONFIG with a default configuration, copies it into the editor controls
' and draws the X-Y grid. A close by the user is turned into a hide that stops both timers, closes
' the USB port and shows the calling form again. Other close reasons are not cancelled, so they
' reach FormClosed, which repeats the same shutdown.
Imports System.Threading
Imports System.Math
Imports System.Drawing
Imports Microsoft.Win32

Partial Public Class VALNOTRA1600VI_AVA
    Inherits System.Windows.Forms.Form

    Private Sub VALNOTRA1600VI_AVA_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes are intercepted; any other close reason falls through and the
        ' form really closes.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling keeps this form instance alive so it can be shown again later; it is hidden
        ' rather than disposed.
        e.Cancel = True
        ' Both timers are stopped before the port is closed, so no further ticks run while the
        ' form is hidden.
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        ' CallingForm may be Nothing when no caller was recorded; it is cleared afterwards so the
        ' reference is not kept once control has returned.
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        CallingForm = Nothing
    End Sub

    ''' <summary>
    ''' Reached only for closes that were not cancelled above, so it repeats the timer and port
    ''' shutdown for those cases.
    ''' </summary>
    Private Sub VALNOTRA1600VI_AVA_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub

    Private Sub VALNOTRA1600VI_AVA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If HELP_ON = True Then
            Help.Visible = True
        Else
            Help.Visible = False
        End If

        ' The window caption is built from the model and title strings plus a fixed suffix.
        Me.Text = VALNOTRA1600VI_MODEL + " " + VALNOTRA1600VI_TITLE + " Advanced setup"
        ' One ToolTip instance serves every control below; ShowAlways lets tips appear even when
        ' the form is not active.
        Dim toolTip1 As New ToolTip()
        toolTip1.ShowAlways = True
        MathsNote.Visible = False

        toolTip1.SetToolTip(Me.UpDownIn1Low, "Select or enter the Low scale input signal")
        toolTip1.SetToolTip(Me.UpDownIn1High, "Select or enter the high scale input signal")
        toolTip1.SetToolTip(Me.DampingRise, "Set rising damping rate in seconds ")
        toolTip1.SetToolTip(Me.DampingFall, "Set falling damping rate in seconds ")
        toolTip1.SetToolTip(Me.txtIn1ProcessUnits, "Enter process units (up to 4 characters)")
        toolTip1.SetToolTip(Me.txtTagNumber1, "Enter tag Number (up to 20 characters)")
        toolTip1.SetToolTip(Me.RadButtIn1mA, "Select mA process input")
        toolTip1.SetToolTip(Me.RadButtIn1Volts, "Select Voltage process input")
        toolTip1.SetToolTip(Me.DataGridChannel1, "User Linearisation - Use data grid to enter up to 22 segments of (signal to process) variables")
        toolTip1.SetToolTip(Me.Segments, "Select the number of segments required for user lin function")
        toolTip1.SetToolTip(Me.upDownProcessOutLow, "Select or enter the low scale process output value")
        toolTip1.SetToolTip(Me.UpDownProcessOutHigh, "Select or enter the high scale process output value")

        toolTip1.SetToolTip(Me.cmdCal4mA, "Configure Low scale process output against live input signal")
        toolTip1.SetToolTip(Me.cmdCal20mA, "Configure high scale process output against live input signal")
        toolTip1.SetToolTip(Me.RadButtOut1mA, "Select mA output signal- full range (0 to 20) mA")
        toolTip1.SetToolTip(Me.RadButtOut1Volts, "Select V output signal- full range (0 to 10) V")
        toolTip1.SetToolTip(Me.RadButtOut1BipolarVolts, "Select ±V output signal- full range (-10 to 10) V")
        toolTip1.SetToolTip(Me.upDownOut1Low, "Select or enter low scale output signal")
        toolTip1.SetToolTip(Me.UpDownOut1High, "Select or enter high scale output signal")

        toolTip1.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        toolTip1.SetToolTip(Me.ButtonScreen, "Start recording - Begin recording data.")
        toolTip1.SetToolTip(Me.ButtonHalt, "Stop recording - Stop recording data.")
        ScanRate.Value = 1
        ' loading is True only around clr_update and is cleared before the defaults are written to
        ' the editor.
        loading = True
        Me.Cursor = Cursors.Default
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        ' Timer1 is started here, and both close paths disable it again.
        Timer1.Enabled = True
        lblsegments1.Visible = False
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False
        Me.Panel3.Visible = False
        Me.Warning.Visible = False
        clr_update()
        loading = False
        ' The defaults are loaded before the grid is drawn, so Draw_X_Y_Grid1 runs after the
        ' editor holds the default configuration.
        DefaultToEditor()
        Draw_X_Y_Grid1()
    End Sub

    ''' <summary>
    ''' Resets TX_CONFIG to a fixed default set, widens the process up-down ranges, then copies the
    ''' configuration into the editor controls.
    ''' </summary>
    Sub DefaultToEditor()
        'write default config to TX_INstruc
        TX_CONFIG.fp(0) = -55
        ' Entries 0 to 7 hold four values, each stored twice: -55, 4, 20 and 55.
        TX_CONFIG.fp(1) = -55
        TX_CONFIG.fp(2) = 4
        TX_CONFIG.fp(3) = 4
        TX_CONFIG.fp(4) = 20
        TX_CONFIG.fp(5) = 20
        TX_CONFIG.fp(6) = 55
        TX_CONFIG.fp(7) = 55

        ' Clears the remaining 36 entries, so fp must have at least 44 elements.
        For i As Byte = 8 To 43
            TX_CONFIG.fp(i) = 0
        Next
        TX_CONFIG.title = "mA"
        TX_CONFIG.tag_number = ""
        TX_CONFIG.units = "PV"

        ' Signal 4 to 20 maps to process 4 to 20, so the default scaling is one-to-one: for
        ' example, a 12 mA input gives a process value of 12.
        TX_CONFIG.config_input_float(0) = 4       'signal low
        TX_CONFIG.config_input_float(1) = 20      'signal high
        TX_CONFIG.config_input_float(2) = 4       'process low
        TX_CONFIG.config_input_float(3) = 20      'process high

        TX_CONFIG.config_input_byte(0) = 0        'Function = Linear	
        TX_CONFIG.config_input_byte(1) = &H1      'Signal 	type = mA
        TX_CONFIG.config_input_byte(2) = &H4      'segments	
        TX_CONFIG.config_input_byte(3) = &H4      'user linearisation array

        TX_CONFIG.config_output_floats(0) = 4     ' low scale
        TX_CONFIG.config_output_floats(1) = 20    ' high scale
        TX_CONFIG.config_output_floats(2) = 0     'OUT_ANALYSIS = 0
        TX_CONFIG.config_output_floats(3) = 0     '(Read Only) OUT_BARGRAPH = 0
        TX_CONFIG.config_output_floats(4) = 4     'SCALING OUTPUT 2 LOW SCALE
        TX_CONFIG.config_output_floats(5) = 20    'SCALING OUTPUT 2 HIGH SCALE
        TX_CONFIG.config_output_floats(6) = 0     'SCALING OUTPUT 3 LOW SCALE
        TX_CONFIG.config_output_floats(7) = 0     'SCALING OUTPUT 3 HIGH SCALE

        TX_CONFIG.config_output_int(0) = 0        '"ALARMS OUTPUT 1 TYPE = 		CLOSED BEFORE ALARM POINT"
        TX_CONFIG.config_output_int(1) = 0        '"ALARMS OUTPUT 2 TYPE = 		CLOSED BEFORE ALARM POINT"
        TX_CONFIG.config_output_int(2) = 0        '"SIGNAL OUTPUT 1 TYPE = 		mA"
        TX_CONFIG.config_output_int(3) = 0        '"SIGNAL OUTPUT 2 TYPE = 		mA"
        'load values from min max button
        min_process = -1000000
        ' The process limits span -1,000,000 to 1,000,000.
        max_process = 1000000
        'assign min max to up down button ranges
        upDownProcessOutLow.Minimum = min_process
        upDownProcessOutLow.Maximum = max_process
        UpDownProcessOutHigh.Minimum = min_process
        UpDownProcessOutHigh.Maximum = max_process

        'and set to low values high values
        write_TX_config_to_editor()
        ' After the editor is filled, the linearisation grid is sorted ascending on its first
        ' column.
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

    End Sub


End Class
