' Manages the editor window's lifecycle and its default configuration. On load it sets up
' tooltips, hides the monitoring and recording controls, starts the idle status timer, applies
' defaults and draws the X-Y grid. Closing stops both timers, closes the USB port and hands
' control back to the calling form. Defaults go into the shared Globals.TX_CONFIG, and
' Globals.loading decides whether input ranges and the linearisation table are reset and pushed to
' the editor. ProcessToEditor copies four live process values from Globals.PROCESS_1 onto labels.
Imports System.Runtime.InteropServices

Partial Public Class VALNOTRA206CW
    Inherits System.Windows.Forms.Form

#Region "Form specific code - common to all editors"

#Region "Standard form methods"

    '**************************************************************************************
    ' Form methods used, load, unload, close, handle destroyed
    ' some items edited in designer
    '**************************************************************************************

    Private Sub VALNOTRA206CW_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Both timers are disabled before the port is closed, so no further timer ticks fire once
        ' the port is gone.
        Timer1.Enabled = False
        Timerscan.Enabled = False ' stop the StatusScanTimer
        USB_FTDI.Close_Port()
    End Sub

    Private Sub VALNOTRA206CW_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A close started by the user is cancelled, so the form is hidden and kept for reuse.
        ' Other close reasons, such as application shutdown, are not cancelled and still run the
        ' cleanup below.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        ' Control returns to whichever form opened this one. Clearing the reference afterwards
        ' stops a later hide from showing that form again.
        If Not IsNothing(CallingForm) Then CallingForm.Show()
        CallingForm = Nothing
    End Sub

    Private Sub TTR_HTR_HandleDestroyed(sender As Object, e As EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub VALNOTRA206CW_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'set caption on form
        Me.Text = Globals.SELECTED_MODEL + " " + Globals.SELECTED_MODEL_DESCRIPTION
        If Globals.HELP_ON = True Then
            Help.Visible = True ' set help button to visible
        Else : Help.Visible = False
        End If

        'set up some help tool tips
        Dim toolTip1 As New ToolTip()
        'this will force the ToolTip text to be displayed whether or not the form is active
        toolTip1.ShowAlways = True

        Warning.Visible = True

        '*************************************************************************

        toolTip1.SetToolTip(Me.filter, "Set filter Time Constant in seconds")
        toolTip1.SetToolTip(Me.txtIn1ProcessUnits, "Enter process units (up to 4 characters)")
        toolTip1.SetToolTip(Me.txtTagNumber1, "Enter tag Number (up to 20 characters)")
        toolTip1.SetToolTip(Me.DataGridChannel1, "User Linearisation - Use data grid to enter up to 22 segments of (signal to process) variables")
        toolTip1.SetToolTip(Me.Segments, "Select the number of segments required for user lin function")
        toolTip1.SetToolTip(Me.UpDownOutLow, "Select or enter the low scale process output value")
        toolTip1.SetToolTip(Me.UpDownOutHigh, "Select or enter the high scale process output value")
        toolTip1.SetToolTip(Me.cmdCal4mA, "Configure Low scale process output against live input signal")
        toolTip1.SetToolTip(Me.cmdCal20mA, "Configure high scale process output against live input signal")

        toolTip1.SetToolTip(Me.ButtonScreen, "Start recording - Begin recording data.")
        toolTip1.SetToolTip(Me.ButtonHalt, "Stop recording - Stop recording data.")
        ' Globals.loading stays True only while the controls below are set up. It is cleared
        ' before DefaultToEditor runs, so DefaultToEditor takes its full path and resets the input
        ' defaults and the segment table.
        Globals.loading = True
        Me.Cursor = Cursors.Default
        toolTip1.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")
        ScanRate.Value = 1
        PanelMonitor.Visible = False

        ButtonHalt.Visible = False
        ButtonScreen.Visible = False

        ButtonScreen.BackColor = Color.LightGray

        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        Timer1.Enabled = True                           ' status check every sec when idle

        DataGridChannel1.Visible = True
        Segments.Visible = True
        lblsegments1.Visible = True


        ToolStripSeparator1.Visible = False ' screen
        ToolStripSeparator2.Visible = False ' screen

        ' Read and Write stay visible but disabled, while READPROCESS and the scan button are
        ' hidden, leaving the toolbar in its idle layout.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False
        Panel3.Visible = False
        clr_update()
        txtIn1ProcessUnits.Visible = False
        lblMonitor.Visible = False
        lblMonitor.Text = ""
        lblMonitor.ForeColor = Color.Red
        Globals.loading = False
        ' Defaults are loaded before the grid is drawn, so the plot reflects the freshly written
        ' segment table.
        DefaultToEditor() 'set up defaults
        Draw_X_Y_Grid1()

    End Sub

    '**************************************************************************************
    '**************************************************************************************
    '**************************************************************************************
#End Region

    Sub DefaultToEditor()

        LBLtITLE.Text = "Resistance"

        ' The ±1,000,000 range becomes the limit of both output spinners. Changing Minimum or
        ' Maximum on a NumericUpDown pulls its current Value into the new range.
        min_process = -1000000
        max_process = 1000000

        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        ' The output scale of 0 to 100 and the first output integer are reset whatever the loading
        ' flag says.
        Globals.TX_CONFIG.config_output_floats(0) = 0
        Globals.TX_CONFIG.config_output_floats(1) = 100
        Globals.TX_CONFIG.config_output_int(0) = 0


        If Globals.loading = False Then

            Globals.TX_CONFIG.config_input_byte(0) = 0
            Globals.TX_CONFIG.config_input_byte(3) = 1 ' 1 = 0.1 .. 4 = 0.0001 resistance display resolution
            Globals.TX_CONFIG.config_input_float(0) = -0.5D
            Globals.TX_CONFIG.config_input_float(1) = 100.5D
            Globals.TX_CONFIG.config_input_float(2) = -0.5D
            Globals.TX_CONFIG.config_input_float(3) = 100.5D

            Globals.TX_CONFIG.title = "Slide Wire"
            Globals.TX_CONFIG.units = "%"
            in_min = -0.5D
            in_max = 100.5D

            ' The table is set to four points stored as alternating pairs in fp: (-0.5,-0.5),
            ' (0,0), (100,100) and (100.5,100.5). This gives an identity mapping over the input
            ' range of -0.5 to 100.5.
            Globals.TX_CONFIG.config_input_byte(2) = 4
            Segments.Value = 4
            Globals.TX_CONFIG.fp(0) = -0.5D
            Globals.TX_CONFIG.fp(1) = -0.5D
            Globals.TX_CONFIG.fp(2) = 0
            Globals.TX_CONFIG.fp(3) = 0
            Globals.TX_CONFIG.fp(4) = 100
            Globals.TX_CONFIG.fp(5) = 100
            Globals.TX_CONFIG.fp(6) = 100.5D
            Globals.TX_CONFIG.fp(7) = 100.5D
            ' Entries 8 to 43 are cleared so that only the first four pairs remain. The 44 entries
            ' of fp hold 22 pairs in total.
            For i = 8 To 43
                Globals.TX_CONFIG.fp(i) = 0
            Next
        End If
        ' The editor controls are refreshed from TX_CONFIG only when the defaults above were
        ' actually applied.
        If Globals.loading = False Then write_TX_config_to_editor()
        'SET UP DATA GRID AND PLOT
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ProcessToEditor()

        ' Indices 1 to 4 of processValue are shown with three decimals, so a value of 12.3456
        ' displays as "12.346".
        lblIn1Signal.Text = Format(Globals.PROCESS_1.processValue(1), "0.000")
        lblCh1Proces.Text = Format(Globals.PROCESS_1.processValue(2), "0.000")
        lblCh1PerOut.Text = Format(Globals.PROCESS_1.processValue(3), "0.000")
        lblOut1Signal.Text = Format(Globals.PROCESS_1.processValue(4), "0.000")

    End Sub

#End Region

#Region "Windows Form Designer generated code"

    Public WithEvents textCal50R As System.Windows.Forms.TextBox

#End Region

End Class
