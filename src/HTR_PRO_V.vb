' Edits, sends and reads back the configuration of a transmitter in process mode, with either a
' resistance or a slide-wire input, through the shared TX_CONFIG structure.
' write_TX_config_to_editor fills the controls from TX_CONFIG and write_editor_into_TX_config
' copies them back; the USB_LOOP commands move TX_CONFIG to and from the device, and the XML
' helpers move it to and from files. Timer1 polls for a device on every tick and sets dserial,
' which every device command uses. Device handlers stop Timer1 while they run and start it again
' afterwards. The user-linearization grid shows X/Y pairs kept interleaved in TX_CONFIG.fp, and
' recording reads live values on each Timerscan tick and hands them to Logger. The shared loading
' flag stops the radio-button handlers from writing defaults while the controls are being filled.
Imports System.ComponentModel
Imports System.Net.Sockets
Imports System
Imports System.IO
Imports System.Data.DataTable
Imports System.Data
Imports System.Linq
Imports System.Xml.Linq
Imports System.Threading
Imports System.Timers
Imports Microsoft.VisualBasic.ControlChars
Imports System.Windows.Forms.DataVisualization.Charting

Public Class HTR_PRO_V


    ''' <summary>
    ''' Goes True the first time a poll finds a device, so "SYNC DEVICE" is set only on that change;
    ''' it is cleared again when no device answers.
    ''' </summary>
    Dim connection As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    Dim my_filename As String
    Dim filename As String
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time As String
    Dim my_date As String
    Dim Lin_Type As Byte
    Public PresentTab As Byte
    Public setup As Boolean
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' When set, this form is shown again after this one hides itself on close, and is then
    ''' cleared.
    ''' </summary>
    Dim CallingForm As Object
    Dim mlabel() As Label
    Dim ConnectedTodevice As Boolean
    ''' <summary>
    ''' Bounds of the input signal. Live readings outside them show "Range", and the grid's X column
    ''' is checked against them. write_TX_config_to_editor finally sets them from
    ''' config_input_float(0) and (1).
    ''' </summary>
    Dim in_min As Decimal
    Dim in_max As Decimal
    ''' <summary>
    ''' Doubles as the header of the grid's first column, so changing it renames that column the
    ''' next time the table is rebuilt.
    ''' </summary>
    Dim input_units As String

    ''' <summary>
    ''' write_editor_into_TX_config takes the segment count and the grid pairs only while this is
    ''' "PROCESS"; both radio-button handlers and write_TX_config_to_editor set it.
    ''' </summary>
    Dim Mode As String
    ''' <summary>
    ''' Limits applied to the UpDownOutLow and UpDownOutHigh controls whenever either editor copy
    ''' method runs.
    ''' </summary>
    Dim min_process As Decimal
    Dim max_process As Decimal
    ''' <summary>
    ''' When nonzero, write_editor_into_TX_config treats the output low and high values as
    ''' Fahrenheit and stores them in Celsius.
    ''' </summary>
    Dim deg_F As Byte
    'log ALL   values
    Dim Data_1 As String
    ''' <summary>
    ''' Data_1 to Data_10 are the text fields of one logged row, in the same order as the header
    ''' that start_scan writes.
    ''' </summary>
    Dim Data_2 As String
    Dim Data_3 As String
    Dim Data_4 As String
    Dim Data_5 As String
    Dim Data_6 As String
    Dim Data_7 As String
    Dim Data_8 As String
    Dim Data_9 As String
    Dim Data_10 As String
    'data for printing
    Dim msrStreamToPrint As StreamReader
    Dim mftPrintFont As Font


    ''' <summary>
    ''' Stops both timers and closes the port, so no poll or scan tick reaches the device once the
    ''' form is gone.
    ''' </summary>
    Private Sub HTR_V_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Timer1.Enabled = False
        Me.Timerscan.Enabled = False
        USB_FTDI.Close_Port()

    End Sub


    ''' <summary>
    ''' A user close is cancelled and the form is hidden instead, so it can be shown again with its
    ''' state intact; other close reasons go ahead. Either way the polling and scan timers stop and
    ''' the port closes.
    ''' </summary>
    Private Sub HTR_V_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        Me.Timerscan.Enabled = False
        Me.Timer1.Enabled = False
        USB_FTDI.Close_Port()
        Me.Hide()
        If Not IsNothing(CallingForm) Then CallingForm.Show()
        CallingForm = Nothing

    End Sub


    Private Sub TTR_HTR_V_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed

    End Sub
    ''' <summary>
    ''' Sets up tooltips and the starting visibility of the controls. It then loads the resistance
    ''' defaults into TX_CONFIG and the editor, and draws the linearization grid.
    ''' </summary>
    Private Sub HTR_V_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If HELP_ON = True Then
            Help.Visible = True

        Else : Help.Visible = False

        End If
        Me.Text = SELECTED_MODEL & " " & SELECTED_MODEL_DESCRIPTION

        Dim myTip As New ToolTip()
        myTip.ShowAlways = True

        Warning.Visible = True
        myTip.SetToolTip(Me.txtSignalRangeLow, " Low scale ")
        myTip.SetToolTip(Me.txtSignalRangeHigh, "high scale ")
        myTip.SetToolTip(Me.filter, "Set filter Time Constant in seconds")
        myTip.SetToolTip(Me.txtIn1ProcessUnits, "Enter process units (up to 4 characters)")
        myTip.SetToolTip(Me.txtTagNumber1, "Enter tag Number (up to 20 characters)")
        myTip.SetToolTip(Me.RadButtInKohms, "Select ohms process input")
        myTip.SetToolTip(Me.RadButtInSlide, "Select slide wire process input")
        myTip.SetToolTip(Me.ButtonScreen, "Start recording - Begin recording data.")
        myTip.SetToolTip(Me.ButtonHalt, "Stop recording - Stop recording data.")
        myTip.SetToolTip(Me.DataGridChannel1, "User Linearizion - Use data grid to enter up to 22 segments of (signal to process) variables")
        myTip.SetToolTip(Me.Segments, "Select the number of segments required for user lin function")

        myTip.SetToolTip(Me.UpDownOutLow, "Select or enter the low scale process output value")
        myTip.SetToolTip(Me.UpDownOutHigh, "Select or enter the high scale process output value")
        myTip.SetToolTip(Me.cmdCal4mA, "Configure Low scale process output against live input signal")
        myTip.SetToolTip(Me.cmdCal20mA, "Configure high scale process output against live input signal")
        myTip.SetToolTip(Me.upDownOut1Low, "Select or enter low scale output signal")
        myTip.SetToolTip(Me.UpDownOut1High, "Select or enter high scale output signal")
        myTip.SetToolTip(Me.ErrorOutSignal, "Select or enter Error output signal")

        ' Held True while the controls are reset, so handlers that check loading skip their
        ' default-writing.
        loading = True
        myTip.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")

        ScanRate.Value = 1
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False
        Cursor = Cursors.Default

        myTip.SetToolTip(Me.ScanRate, "Select or enter desired record update period in minutes")

        ScanRate.Value = 1
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1
        ToolStripButtonScan.Visible = False

        ' Polling starts here. The device buttons set below stay disabled until a tick finds a
        ' device.
        Timer1.Enabled = True
        DataGridChannel1.Visible = True
        Segments.Visible = True
        lblsegments1.Visible = True


        ToolStripSeparator1.Visible = False
        ToolStripSeparator2.Visible = False
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        ToolStripButtonScan.Visible = False
        ToolStripButtonScan.Enabled = False
        Panel3.Visible = False
        ' Shows the live calibration buttons at start; Set_Update hides them again on the next
        ' edit.
        clr_update()

        txtIn1ProcessUnits.Visible = True
        lblMonitor.Visible = False
        lblMonitor.Text = ""
        lblMonitor.ForeColor = Color.Red


        loading = False
        ' Runs after loading is cleared, so the default values are written into TX_CONFIG and then
        ' into the controls.
        DefaultToEditor()

        Draw_X_Y_Grid1()

    End Sub
    ''' <summary>
    ''' Resets TX_CONFIG to resistance-mode defaults and fills the editor from it. The read handler
    ''' also calls this to turn a device that is in temperature mode into process mode before
    ''' writing.
    ''' </summary>
    Public Sub DefaultToEditor()


        LBLtITLE.Text = "Resistance"

        min_process = -1000000
        max_process = 1000000
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process
        ' Checking the radio button with loading True means its handler only sets Mode and the
        ' title. The write_TX_config_to_editor call that handler makes then takes its loading
        ' branch, which closes the port and returns True.
        loading = True
        RadButtInKohms.Checked = True
        loading = False

        ' Output floats 0 and 1 are the process low and high, and 4 and 5 are the output-signal
        ' low and high. config_output_int(0) = 1 is one of the two values the live-read handlers
        ' require before they show anything.
        TX_CONFIG.config_output_floats(0) = 10
        TX_CONFIG.config_output_floats(1) = 10500
        TX_CONFIG.config_output_floats(4) = 0
        TX_CONFIG.config_output_floats(5) = 10
        TX_CONFIG.config_output_int(0) = 1

        'write to editor

        If loading = False Then
            ' loading was cleared just above, so this block runs on every call. Input byte 0 = 0
            ' is process mode, the value the read handler checks for, and byte 3 = 0 selects
            ' resistance rather than slide wire (1).
            TX_CONFIG.config_input_byte(0) = 0
            TX_CONFIG.config_input_byte(3) = 0

            ' Input floats 0 and 1 hold the signal range. Floats 2 and 3 are set here too, but
            ' write_TX_config_to_editor recomputes them from the segment limits with a 10% margin.
            TX_CONFIG.config_input_float(0) = 10
            TX_CONFIG.config_input_float(1) = 10500

            TX_CONFIG.config_input_float(2) = 10
            TX_CONFIG.config_input_float(3) = 10500

            txtSignalRangeLow.Text = 10
            txtSignalRangeLow.Text = 10500
            TX_CONFIG.title = "Resistance"

            TX_CONFIG.units = "PV"
            in_min = -0.1
            in_max = 10502

            ' Byte 2 is the segment count. Setting Segments fires Segments_ValueChanged, which
            ' stores the count again and redraws the grid, because loading is False here.
            TX_CONFIG.config_input_byte(2) = 4

            Segments.Value = 4

            ' Pairs are stored as fp(2k) = X and fp(2k+1) = Y for grid row k+1. These four rows,
            ' (5,5), (10,10), (1000,1000) and (10502,10502), give a one-to-one line.
            TX_CONFIG.fp(0) = 5
            TX_CONFIG.fp(1) = 5
            TX_CONFIG.fp(2) = 10
            TX_CONFIG.fp(3) = 10
            TX_CONFIG.fp(4) = 1000
            TX_CONFIG.fp(5) = 1000
            TX_CONFIG.fp(6) = 10502
            TX_CONFIG.fp(7) = 10502
            ' Clears the remaining pairs through fp(43), which is 22 pairs in all and matches the
            ' grid's 22-segment limit.
            For I As Integer = 8 To 43
                TX_CONFIG.fp(I) = 0
            Next I

        End If


        If loading = False Then write_TX_config_to_editor()

        ' Keeps the rows ascending by X, the order write_editor_into_TX_config copies them into
        ' fp.
        DataGridChannel1.Sort(Me.DataGridChannel1.Columns(0), ComponentModel.ListSortDirection.Ascending)
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Caps the low output value at one below the current high before it is edited; a high of 10
    ''' allows at most 9.
    ''' </summary>
    Private Sub upDownOut1Low_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles upDownOut1Low.GotFocus
        upDownOut1Low.Maximum = UpDownOut1High.Value - 1

    End Sub

    ''' <summary>
    ''' Floors the high output value at one above the current low, the mirror of the rule above.
    ''' </summary>
    Private Sub UpDownOut1High_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut1High.GotFocus
        UpDownOut1High.Minimum = upDownOut1Low.Value + 1
    End Sub
    ''' <summary>
    ''' processValue indices 1 to 4 map to input signal, process value, percent output and output
    ''' signal, the same order PROCESS_DATA uses in the live-read handlers.
    ''' </summary>
    Private Sub ProcessToEditor()

        lblIn1Signal.Text = Format(PROCESS_1.processValue(1), "0.000")

        lblCh1Proces.Text = Format(PROCESS_1.processValue(2), "0.000")
        lblCh1PerOut.Text = Format(PROCESS_1.processValue(3), "0.000")
        lblOut1Signal.Text = Format(PROCESS_1.processValue(4), "0.000")

    End Sub

    ''' <summary>
    ''' Stops itself while it checks, and re-enabling it at the end restarts the interval, so the
    ''' next check is timed from the end of this one. "USBCON" is tried first and "USBCON_KOS"
    ''' second; whichever answers becomes dserial.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        If USB_FTDI.IsDeviceConnected("USBCON") = FT_ERRORS.FT_OK Then


            ' Every USB_LOOP command on this form sends this name, so it must be current before
            ' any read or write.
            dserial = "USBCON"
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            ' Blocks the UI thread for 200 ms on each tick while a device is connected.
            Thread.Sleep(200)

            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True


        ElseIf USB_FTDI.IsDeviceConnected("USBCON_KOS") = FT_ERRORS.FT_OK Then


            dserial = "USBCON_KOS"
            If connection = False Then
                Warning.Text = "SYNC DEVICE"
                Warning.Visible = True
                connection = True
            End If
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = True
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = True
            READPROCESS.Visible = True
            ToolStripButtonScan.Visible = True
            ToolStripButtonScan.Enabled = True
            Panel3.Visible = True
            Thread.Sleep(200)

            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True

        Else

            ' With no device, the device buttons are disabled, the warning changes to "NO
            ' CONFIGURATOR" and the port is closed. connection is cleared, so the next device
            ' found raises "SYNC DEVICE" again.
            dserial = "NO_DEVICE"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonWrite.Visible = True
            ToolStripButtonRead.Enabled = False
            ToolStripButtonRead.Visible = True
            READPROCESS.Enabled = False
            READPROCESS.Visible = False
            ToolStripButtonScan.Visible = False
            ToolStripButtonScan.Enabled = False

            Panel3.Visible = False

            connection = False  ' set to FALSE
            Warning.Visible = True
            Warning.Text = "NO CONFIGURATOR"
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            USB_FTDI.Close_Port()

        End If
        Timer1.Enabled = True


    End Sub

    ''' <summary>
    ''' Reads the device configuration into TX_CONFIG, checks that the device is this model and is
    ''' in process mode, and then fills the editor. A device in temperature mode can be reset to
    ''' process defaults and written back.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.Click

        Dim response As Integer

        ' Moving focus commits any edit in progress. If the grid had focus, its LostFocus handler
        ' copies it into TX_CONFIG, although the read below then replaces TX_CONFIG.
        txtTagNumber1.Focus()


        ' Polling stays off during the exchange so no tick changes dserial or closes the port
        ' partway through.
        Timer1.Enabled = False
        Me.Refresh()
        Cursor = Cursors.WaitCursor
        '''''' this section will be replicated across all configurator screens
        On Error GoTo err_

        clear_process_data()

        ' read_device_into_TX_CONFIG returns True when an exception reaches its err_ or the
        ' status is not OK; both show their own message and close the port.
        If read_device_into_TX_CONFIG() = True Then GoTo err_
        '  Here we are checking which device is actually connected the correct configurator will be shown
        If TX_CONFIG.config_output_int(1) = 19 Then

            'in here you are in the correct  configurator so now check temp or process
            If TX_CONFIG.config_input_byte(0) = 0 Then
                ' We are in process Mode in here so continue the rest of the code
                If write_TX_config_to_editor() = True Then GoTo err_
                ' Warning is shown after edits (Set_Update) and hidden once the editor matches the
                ' device.
                Warning.Visible = False

            Else
                'device in incorrect mode
                response = MsgBox("Device set in temperature mode, do you wish to change to process mode ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Quit")

                If response = MsgBoxResult.No Then
                    MessageBox.Show("Please close this form and select temperature mode  form")

                Else

                    Me.Refresh()
                    ' Overwrites the configuration just read with the resistance defaults. The
                    ' write handler then sends them, and it manages Timer1, the cursor and its own
                    ' messages.
                    DefaultToEditor()
                    ToolStripButtonWrite_Click(ToolStripButtonWrite, System.EventArgs.Empty)

                End If

            End If
        Else
            '  Put this  command in all models that can not work with the same OP software
            MessageBox.Show("Incorrect device connected - please check label for correct model type")
            Warning.Visible = True


        End If
        Cursor = Cursors.Default
        Timer1.Enabled = True

        ' A successful read shows the live calibration buttons again.
        clr_update()
        Exit Sub

' Reached both by exceptions and by the explicit GoTo after a helper returns True, so this message
' follows the helper's own message.
err_:
        MsgBox("error reading data")
        Timer1.Enabled = True
        Cursor = Cursors.Default
        clr_update()

        Warning.Visible = True


    End Sub
    ''' <summary>
    ''' Sends the editor contents to the device, but only after the device has passed a model check.
    ''' On success it hides the warning and shows the calibration buttons; on failure it leaves the
    ''' editor marked as unsent.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.Click

        txtTagNumber1.Focus()

        Timer1.Enabled = False
        Me.Refresh()
        Cursor = Cursors.WaitCursor
        On Error GoTo err_
        clear_process_data()
        Dim Ft_stat As FT_ERRORS


        ' The model check. If it fails, nothing is copied from the editor and nothing is sent.
        Ft_stat = USB_LOOP.Command_READ_TTx200_MODEL(dserial, 19, 1)

        '  Here we are checking which device is actually connected the correct configurator will be shown

        If Ft_stat = FT_ERRORS.FT_OK Then


            ' write_editor_into_TX_config has no handler of its own, so an exception inside it is
            ' caught by err_ here.
            If write_editor_into_TX_config() = True Then GoTo err_

            If write_TX_config_to_device() = True Then GoTo err_

            Timer1.Enabled = True
            Cursor = Cursors.Default
            clr_update()
            Warning.Visible = False
            MessageBox.Show("Configuration Successfully Sent To Device")



        Else

            MessageBox.Show("Incorrect model connected, Write abandoned")
            Cursor = Cursors.Default
            Timer1.Enabled = True
            ' Keeps the warning visible and the calibration buttons hidden, since the device did
            ' not receive the editor contents.
            Set_Update()

            Cursor = Cursors.Default
            Warning.Visible = True


        End If

        Exit Sub

err_:
        MsgBox("error loading data")

        Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()


        Cursor = Cursors.Default
        Warning.Visible = True


    End Sub

    ''' <summary>
    ''' Reads one set of live values and shows them. PROCESS_DATA index 1 is the input signal (Ω or
    ''' %), 2 the process value in TX_CONFIG.units, 3 the percent output and 4 the output voltage.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.Click

        Dim Ft_status As FT_ERRORS
        Timer1.Enabled = False

        Cursor = Cursors.WaitCursor
        On Error GoTo err_
        ' A status other than OK skips the If block and falls into err_, which restores the timer
        ' and cursor without a message.
        Ft_status = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)


        If Ft_status = FT_ERRORS.FT_OK Then
            'show data in correct units   
            If TX_CONFIG.config_input_byte(3) = 0 Then
                input_units = " Ω"
            Else : input_units = " %"
            End If

            ' Values are shown only when TX_CONFIG holds 19 in config_output_int(1) and 1 in
            ' config_output_int(0), as set by a read, a write copy or DefaultToEditor.
            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 1 Then

                ' A reading outside in_min to in_max replaces both the input and the process value
                ' with "Range"; the output values below are shown either way. For a slide wire
                ' with in_max = 100.5, a reading of 101 shows "Range".
                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"

                Else
                    ' Data_1 to Data_4 keep the numbers without units, for logging.
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000" & input_units)
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00" & " " & TX_CONFIG.units)
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")

                End If

                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000" & " " & "V")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")

                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
            End If

            Timer1.Enabled = True

            Cursor = Cursors.Default
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''errors''''''''''''''
err_:

        Timer1.Enabled = True
        Cursor = Cursors.Default




    End Sub


    ''' <summary>
    ''' Rebuilds the grid from TX_CONFIG.fp each time, so edits not yet copied into TX_CONFIG are
    ''' replaced. It does nothing while loading is True.
    ''' </summary>
    Sub Draw_X_Y_Grid1()
        If loading = True Then Exit Sub
        DataGridChannel1.DataSource = X_Y_Table1()
        DataGridChannel1.Columns(0).Width = 80
        DataGridChannel1.Columns(1).Width = 140

        Me.DataGridChannel1.Sort(Me.DataGridChannel1.Columns(0), ComponentModel.ListSortDirection.Ascending)


    End Sub

    ''' <summary>
    ''' Builds one row per segment from the interleaved fp pairs. Row 3, for example, takes fp(4) as
    ''' X and fp(5) as Y. A count of 0 gives an empty table.
    ''' </summary>
    Function X_Y_Table1() As DataTable

        ' here we shall build the datatable for the u_l of the X and Y

        Dim X_Y As New DataTable()
        ' The columns are Decimal, so the formatted strings added below are converted back to
        ' numbers as rows are added.
        X_Y.Columns.Add(input_units, GetType(Decimal))
        X_Y.Columns.Add("(" & TX_CONFIG.units & ")", GetType(Decimal))

        Dim row As Byte
        Dim seg As Byte

        seg = TX_CONFIG.config_input_byte(2)

        For row = 1 To seg
            X_Y.Rows.Add(Format(TX_CONFIG.fp((row - 1) * 2), "####0.000"), Format(TX_CONFIG.fp(1 + (row - 1) * 2), "#####0.000"))
        Next



        ' put here the units for the process view
        lblOut1ProcessUnits.Text = TX_CONFIG.units

        Return X_Y
    End Function
    ''' <summary>
    ''' Checks each edited cell before it is accepted. Column 0 (X) must be numeric and within
    ''' in_min to in_max; column 1 (Y) must be numeric and within plus or minus 100000000. Setting
    ''' e.Cancel keeps the cell in edit mode until the value is corrected.
    ''' </summary>
    Private Sub DataGridChannel1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel1.CellValidating
        If e.ColumnIndex = 0 Then
            Dim pos As System.Drawing.Point
            pos = DataGridChannel1.CurrentCellAddress
            Dim row_no As Integer
            row_no = pos.Y

            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If
            ' The range check runs for every row once the value is numeric.
            If row_no > 0 Then
                Dim X_val_smaller As Decimal
                X_val_smaller = DataGridChannel1.Rows(row_no - 1).Cells(1).Value
            End If
            Dim X_val As Decimal
            X_val = e.FormattedValue

            ' FormattedValue is an Object, so the comparison converts the text to a number. With
            ' in_min = -0.5 and in_max = 100.5, entering 101 is refused.
            If e.FormattedValue > in_max Or e.FormattedValue < in_min Then
                MessageBox.Show("X values must be withing selected input signal range")
                e.Cancel = True
            Else
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If
        End If

        If e.ColumnIndex = 1 Then
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            Else
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If
            If e.FormattedValue > 100000000.0 Or e.FormattedValue < -100000000.0 Then
                MessageBox.Show("X values must be withing selected input process range")
                e.Cancel = True
            Else
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns True when an exception reaches err_ or the status is not OK. Both show a message
    ''' and close the port.
    ''' </summary>
    Private Function read_device_into_TX_CONFIG() As Boolean

        'function to read config from device in to CONFIG_1_input/CONFIG_1_output structure for channel
        Dim Ft_status As FT_ERRORS


        On Error GoTo err_

        ' Fills the shared TX_CONFIG directly from the device named by dserial; the controls are
        ' filled later by write_TX_config_to_editor.
        Ft_status = USB_LOOP.Command_READ_TTx200_CONFIG(dserial, TX_CONFIG)
        If Ft_status = FT_ERRORS.FT_OK Then
            Return False
        End If
        MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
        USB_FTDI.Close_Port()
        Return True

err_:
        MessageBox.Show("Error  reading device")
        USB_FTDI.Close_Port()
        Return True


    End Function
    ''' <summary>
    ''' Returns True when an exception reaches err_ or the status is not OK. Both show a message
    ''' and close the port.
    ''' </summary>
    Private Function write_TX_config_to_device() As Boolean

        Dim Ft_status As FT_ERRORS

        On Error GoTo err_
        ' Sends the whole shared TX_CONFIG as it stands, so write_editor_into_TX_config must run
        ' first for the editor's values to be included.
        Ft_status = USB_LOOP.Command_SET_TTx200_CONFIG(dserial, TX_CONFIG)
        If Ft_status = FT_ERRORS.FT_OK Then
            Return False

        End If

        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        USB_FTDI.Close_Port()
        Return True

err_:
        MsgBox("Error writing config", MsgBoxStyle.Exclamation)
        USB_FTDI.Close_Port()
        Return True


    End Function


    ''' <summary>
    ''' Fills every editor control from TX_CONFIG and recomputes the input bounds, the output limits
    ''' and the margin floats 2 and 3. It returns True, after closing the port, when called while
    ''' loading is True or when a control rejects a stored value.
    ''' </summary>
    Private Function write_TX_config_to_editor() As Boolean

        On Error GoTo err_
        ' Runs first, so loading values still shows the warning and hides the calibration buttons;
        ' the read handler shows them again afterwards with clr_update.
        Set_Update()

        If loading = False Then
            Mode = "PROCESS"
            ' The live-read handlers later replace these with " Ω" or " %", which also renames the
            ' grid's first column when it is next rebuilt.
            If TX_CONFIG.config_input_byte(3) = 0 Then input_units = "ohms" Else : input_units = "%"

            ''''''''''''''''''''''''3 wire''''''''''''''''''
            RadButtInKohms.Visible = True
            RadButtInSlide.Visible = True

            ' Checking a radio button with loading True keeps its handler from writing defaults.
            ' The nested write_TX_config_to_editor call that handler makes takes the loading
            ' branch and returns True.
            loading = True

            If TX_CONFIG.config_input_byte(3) = 0 Then
                RadButtInKohms.Checked = True
            Else : RadButtInSlide.Checked = True
            End If

            loading = False
            lblsegments1.Visible = True
            Segments.Visible = True
            DataGridChannel1.Visible = True
            ' Three cases: byte 3 = 0 gives -0.1 to 10050 Ω, 1 gives -0.5 to 100.5 %, and any
            ' other value gives -105 to 205. All three are replaced at the end from
            ' config_input_float(0) and (1).
            If TX_CONFIG.config_input_byte(3) = 0 Then 'checkes if the mode is in kohms or slidewire
                'so that it loads max and min values in their respective units
                in_min = -0.1
                in_max = 10050
            ElseIf TX_CONFIG.config_input_byte(3) = 1 Then
                ' 10 ^ -1 is 0.1, so these are -0.5 and 100.5.
                in_min = -5 * 10 ^ -1
                in_max = 1005 * 10 ^ -1


            Else : in_min = -105
                in_max = 205
            End If

            ' These texts are set again below from min_process and max_process, and those later
            ' values are the ones left showing.
            txtSignalRangeLow.Text = Format(TX_CONFIG.config_input_float(0), "###0.0")
            txtSignalRangeHigh.Text = Format(TX_CONFIG.config_input_float(1), "###0.0")
            LBLtITLE.Text = TX_CONFIG.title

            txtIn1ProcessUnits.Text = TX_CONFIG.units

            lblOut1ProcessUnits.Visible = True

            Labelerrorout.Visible = False
            ErrorOutSignal.Visible = False

            ' A value outside the control's range throws and jumps to err_. A changed value fires
            ' Segments_ValueChanged, which redraws the grid and calls Set_Update.
            Segments.Value = TX_CONFIG.config_input_byte(2)

            min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
            max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))


            'for the max and min range of the process is selected
            UpDownOutLow.Minimum = Math.Round(min_process, 2)
            UpDownOutLow.Maximum = Math.Round(max_process, 2)
            UpDownOutHigh.Minimum = Math.Round(min_process, 2)
            UpDownOutHigh.Maximum = Math.Round(max_process, 2)

            ' in_min and in_max are max and min for the user to enter in the user lin graph
            'here you are setting the values of in_min and in _max ( which will be max and min for the UL)
            'each device has different min and max ranges


            TX_CONFIG.config_input_float(2) = Convert.ToDecimal(min_process - (max_process - min_process) * (0.1))
            TX_CONFIG.config_input_float(3) = Convert.ToDecimal(max_process + (max_process - min_process) * (0.1))

            ' Together these refresh the units label and rebuild the grid from fp with the new
            ' column headers.
            X_Y_Table1()
            Draw_X_Y_Grid1()

            UpDownOutLow.Minimum = min_process
            UpDownOutLow.Maximum = max_process
            UpDownOutHigh.Minimum = min_process
            UpDownOutHigh.Maximum = max_process

            in_min = TX_CONFIG.config_input_float(0)
            in_max = TX_CONFIG.config_input_float(1)

            txtIn1ProcessUnits.Visible = True

            lblOut1ProcessUnits.Visible = True

            txtSignalRangeLow.Text = Format(min_process, "###0.0")
            txtSignalRangeHigh.Text = Format(max_process, "###0.0")

            Labelerrorout.Visible = True

            ' Clamping keeps the Value assignment from throwing. Because
            ' ErrorOutSignal_ValueChanged writes the value back, a stored value above Maximum is
            ' also lowered in TX_CONFIG.
            If TX_CONFIG.config_output_floats(2) > ErrorOutSignal.Maximum Then
                ErrorOutSignal.Value = ErrorOutSignal.Maximum
            ElseIf TX_CONFIG.config_output_floats(2) < ErrorOutSignal.Minimum Then
                ErrorOutSignal.Value = ErrorOutSignal.Minimum
            Else : ErrorOutSignal.Value = Format(TX_CONFIG.config_output_floats(2), "#0.0")

            End If


            txtTagNumber1.Text = TX_CONFIG.tag_number

            ' The filter is stored in quarter seconds, with 1 standing for no filter. A stored 10
            ' shows as 2.5 s, and a stored 1 shows as 0.
            If TX_CONFIG.config_output_int(2) = 1 Then
                filter.Value = 0
            Else : filter.Value = TX_CONFIG.config_output_int(2) / 4
            End If

            ' NumericUpDown.Value throws ArgumentOutOfRangeException outside Minimum..Maximum, and
            ' that jumps to err_. For these assignments the stored values must lie inside the
            ' limits: the two signal controls 0 to 10.1, the process controls min_process to
            ' max_process. The error output is held to the control's 0 to 10.5 range.
            ErrorOutSignal.Value = Math.Min(Math.Max(TX_CONFIG.config_output_floats(2), ErrorOutSignal.Minimum), ErrorOutSignal.Maximum)

            UpDownOutLow.Value = TX_CONFIG.config_output_floats(0)
            UpDownOutHigh.Value = TX_CONFIG.config_output_floats(1)
            upDownOut1Low.Value = TX_CONFIG.config_output_floats(4)
            UpDownOut1High.Value = TX_CONFIG.config_output_floats(5)


        Else
            ' Reached when loading is True, for example when a radio-button handler runs from
            ' inside this method or from DefaultToEditor.
            USB_FTDI.Close_Port()
            Return True

        End If


        Return False
        '''''''''''''''''''''''''''''''''errors''''''''''''''''''''''''
err_:
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        Return True


    End Function
    ''' <summary>
    ''' Copies the editor controls into TX_CONFIG: tag, filter, units, model value 19, the output
    ''' values, and in process mode the segment count and the grid pairs. It has no error handler,
    ''' so an exception goes to the caller's On Error handler. Every path that ends normally returns
    ''' False.
    ''' </summary>
    Function write_editor_into_TX_config() As Boolean
        Dim index As Byte
        Dim X_value As Decimal
        Dim Y_value As Decimal
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        ' Reverses the editor's filter mapping: 0 s is stored as 1, and any other value is
        ' multiplied by 4, so 2.5 s becomes 10.
        If filter.Value = 0 Then
            TX_CONFIG.config_output_int(2) = 1
        Else
            TX_CONFIG.config_output_int(2) = filter.Value * 4
        End If

        TX_CONFIG.config_output_int(3) = 0

        If Mode = "PROCESS" Then TX_CONFIG.config_input_byte(2) = Segments.Value

        TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)

        ' The read handler later requires this value before it accepts the device as this model.
        TX_CONFIG.config_output_int(1) = 19

        If deg_F <> 0 Then
            ' Fahrenheit to Celsius: a low value of 212 becomes about 100.
            TX_CONFIG.config_output_floats(0) = (UpDownOutLow.Value - 32) * 0.55555556
            TX_CONFIG.config_output_floats(1) = (UpDownOutHigh.Value - 32) * 0.55555556

        Else
            TX_CONFIG.config_output_floats(0) = UpDownOutLow.Value
            TX_CONFIG.config_output_floats(1) = UpDownOutHigh.Value
        End If

        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value
        TX_CONFIG.config_output_floats(4) = upDownOut1Low.Value
        TX_CONFIG.config_output_floats(5) = UpDownOut1High.Value

        ' fp is cleared through index 47 so pairs beyond the current count are zero. The grid rows
        ' are then copied in display order; with 3 segments, fp(0) to fp(5) are filled and the
        ' rest stay 0.
        If Mode = "PROCESS" Then
            For offest As Integer = 0 To 47
                TX_CONFIG.fp(offest) = 0
            Next offest
            index = 0
            For row_pos As Integer = 0 To TX_CONFIG.config_input_byte(2) - 1
                ' The grid must have at least as many rows as the segment count; a missing row or
                ' an empty cell throws and goes to the caller's handler.
                X_value = DataGridChannel1.Rows(row_pos).Cells(0).Value
                Y_value = DataGridChannel1.Rows(row_pos).Cells(1).Value
                TX_CONFIG.fp(index) = X_value
                TX_CONFIG.fp(index + 1) = Y_value
                index = index + 2
            Next

            ' Same margin rule as in write_TX_config_to_editor: min lowered and max raised by 10%
            ' of the span.
            min_process = VALNOTRA1600_min_process(TX_CONFIG.config_input_byte(2))
            max_process = VALNOTRA1600_max_process(TX_CONFIG.config_input_byte(2))


            TX_CONFIG.config_input_float(2) = Convert.ToDecimal(min_process - (max_process - min_process) * (0.1))
            TX_CONFIG.config_input_float(3) = Convert.ToDecimal(max_process + (max_process - min_process) * (0.1))

        Else
            min_process = TX_CONFIG.config_input_float(2)
            max_process = TX_CONFIG.config_input_float(3)

        End If

        ' Setting the limits clamps each control's current value into the new range, which fires
        ' ValueChanged and so Set_Update.
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        Return False


    End Function
    ''' <summary>
    ''' Loads the working copy (the True flag; the file buttons pass False) into TX_CONFIG and then
    ''' the editor, and marks the editor as not yet sent.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click


        ' Moving focus commits any edit in progress; the grid's LostFocus handler copies it into
        ' TX_CONFIG before the load replaces it.
        txtTagNumber1.Focus()

        Timer1.Enabled = False
        Me.Refresh()
        Cursor = Cursors.WaitCursor
        get_VALNOTRA16xx_xml(True, SELECTED_MODEL)
        write_TX_config_to_editor()
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()

    End Sub

    ''' <summary>
    ''' Sorting keeps the rows ascending by X, the order later copied into fp.
    ''' </summary>
    Private Sub DataGridChannel1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellContentClick

        DataGridChannel1.Sort(Me.DataGridChannel1.Columns(0), ComponentModel.ListSortDirection.Ascending)
        Warning.Visible = True

    End Sub


    ''' <summary>
    ''' Each tick of a recording reads live values, shows them, and appends one row to the log under
    ''' the current EventCount. A failed read, whether a bad status or an exception, ends in err_,
    ''' which stops Timerscan and so the recording.
    ''' </summary>
    Private Sub Timerscan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerscan.Tick
        Dim Ft_status As FT_ERRORS
        Timer1.Enabled = False

        Cursor = Cursors.WaitCursor

        On Error GoTo err_

        Ft_status = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        ' CHECK UNITS AND CONVERT FOR CH1
        If Ft_status = FT_ERRORS.FT_OK Then
            'show data in correct units   



            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 1 Then

                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"

                Else
                    ' Here the units are picked only when the reading is in range; the other
                    ' live-read handlers pick them first.
                    If TX_CONFIG.config_input_byte(3) = 0 Then
                        input_units = " Ω"
                    Else : input_units = " %"
                    End If
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000" & input_units)
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00" & " " & TX_CONFIG.units)
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")

                End If

                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000" & " " & "V")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")

                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                ' The False flag marks a data row; start_scan passes True for the header row.
                Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Supplier_Name)
                EventCount = EventCount + 1
            End If


            Timer1.Enabled = True

            Cursor = Cursors.Default
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''errors''''''''''''''
err_:

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub


    ''' <summary>
    ''' Only shows the record panel and its start button; recording begins in ButtonScreen_Click.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.Click


        PanelMonitor.Visible = True
        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        lblMonitor.Visible = True
        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black


    End Sub

    ''' <summary>
    ''' Writes the log header, refreshes TX_CONFIG from the device, and logs the first sample
    ''' straight away, so the log starts with a row instead of waiting a full interval. Timerscan
    ''' then adds a row on each tick.
    ''' </summary>
    Private Sub start_scan()
        Dim Ft_status As FT_ERRORS
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor
        On Error GoTo err_

        ' The column titles follow the order of the data rows: Data_1 signal, Data_2 process,
        ' Data_3 output voltage, Data_4 percent output.
        Logger.log("Event", "Signal", "Temperature.", "V Out", "% Output", "", "", "", "", "", "", True, SELECTED_MODEL, Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green

        ' Runs the full read handler, with its message boxes, so TX_CONFIG, in_min, in_max and the
        ' units match the device before sampling starts. That handler re-enables Timer1 when it
        ' ends.
        ToolStripButtonRead_Click(1, Nothing)

        Ft_status = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        ' CHECK UNITS AND CONVERT FOR CH1
        If Ft_status = FT_ERRORS.FT_OK Then
            'show data in correct units   

            If TX_CONFIG.config_input_byte(3) = 0 Then
                input_units = " Ω"
            Else : input_units = " %"
            End If


            If TX_CONFIG.config_output_int(1) = 19 And TX_CONFIG.config_output_int(0) = 1 Then

                If MY_PROCESS_DATA.PROCESS_DATA(1) > in_max Or MY_PROCESS_DATA.PROCESS_DATA(1) < in_min Then
                    lblIn1Signal.Text = "Range"
                    Data_1 = "Range"
                    lblCh1Proces.Text = "Range"
                    Data_2 = "Range"

                Else
                    lblIn1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000" & input_units)
                    Data_1 = Format(MY_PROCESS_DATA.PROCESS_DATA(1), "####0.000")
                    lblCh1Proces.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00" & " " & TX_CONFIG.units)
                    Data_2 = Format(MY_PROCESS_DATA.PROCESS_DATA(2), "####0.00")

                End If

                lblOut1Signal.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000" & " " & "V")
                Data_3 = Format(MY_PROCESS_DATA.PROCESS_DATA(4), "####0.000")

                lblCh1PerOut.Text = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")
                Data_4 = Format(MY_PROCESS_DATA.PROCESS_DATA(3), "####0.00")

                Data_5 = ""
                Data_6 = ""
                Data_7 = ""
                Data_8 = ""
                Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, SELECTED_MODEL, Supplier_Name)
                EventCount = EventCount + 1
            End If

            Timer1.Enabled = True

            Cursor = Cursors.Default
            Timerscan.Enabled = True

            Exit Sub
        End If
        ''''''''''''''''''''''''''''errors''''''''''''''
err_:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Timerscan.Enabled = False


    End Sub

    ''' <summary>
    ''' TrapKey's result becomes e.Handled; True drops the typed character.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))

    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))

    End Sub

    ''' <summary>
    ''' Every keystroke updates TX_CONFIG and marks the editor as not yet sent.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        TX_CONFIG.tag_number = CleanString(txtTagNumber1.Text)
        Set_Update()


    End Sub

    ''' <summary>
    ''' Updates the units and rebuilds the grid so the Y header reads "(units)". Because the rebuild
    ''' reads TX_CONFIG.fp, grid edits not yet copied are replaced.
    ''' </summary>
    Private Sub txtIn1ProcessUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn1ProcessUnits.TextChanged
        TX_CONFIG.units = CleanString(txtIn1ProcessUnits.Text)
        lblOut1ProcessUnits.Text = TX_CONFIG.units
        X_Y_Table1()
        Draw_X_Y_Grid1()
        Warning.Visible = True

    End Sub
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TX_CONFIG.config_output_floats(0) = upDownOut1Low.Value

    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TX_CONFIG.config_output_floats(1) = UpDownOut1High.Value

    End Sub
    ''' <summary>
    ''' Copies the editor into TX_CONFIG and saves it to a file (flag False); the working-copy
    ''' button uses True.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click


        ' Moving focus commits any edit in progress before the copy below.
        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Refresh()
        Cursor = Cursors.WaitCursor
        write_editor_into_TX_config()


        ''''''''''''''''SECTION PUT IN IN EACH PAGE'''''''''''''''''''
        Save_VALNOTRA16xx_Xml(False, SELECTED_MODEL)
        Cursor = Cursors.Default
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Loads a configuration file into TX_CONFIG and then the editor, and marks the editor as not
    ''' yet sent.
    ''' </summary>
    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Refresh()
        Cursor = Cursors.WaitCursor


        get_VALNOTRA16xx_xml(False, SELECTED_MODEL)
        write_TX_config_to_editor()
        Cursor = Cursors.Default
        Timer1.Enabled = True
        Set_Update()


    End Sub

    ''' <summary>
    ''' Saves the editor as the working copy. The red text set on the load button survives its hover
    ''' handlers, which only swap between black and blue, so it stays red for the rest of the
    ''' session.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        txtTagNumber1.Focus()
        Timer1.Enabled = False
        Me.Refresh()
        Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        'SAVE the configuration
        write_editor_into_TX_config()

        Save_VALNOTRA16xx_Xml(True, SELECTED_MODEL)
        Cursor = Cursors.Default
        Timer1.Enabled = True

    End Sub
    ''' <summary>
    ''' Fires when the button is checked or unchecked; only checking acts. Unless loading is True,
    ''' it resets TX_CONFIG to resistance defaults of 10 to 10500 Ω with a one-to-one pair line,
    ''' then refills the editor.
    ''' </summary>
    Private Sub RadButtInKohms_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtInKohms.CheckedChanged


        If RadButtInKohms.Checked = True Then
            Mode = "PROCESS"

            TX_CONFIG.title = "Resistance"


            LBLtITLE.Text = "Resistance"
            If loading = False Then
                TX_CONFIG.config_input_float(0) = 10
                TX_CONFIG.config_input_float(1) = 10500

                TX_CONFIG.config_input_byte(3) = 0

                txtSignalRangeLow.Text = 10
                txtSignalRangeLow.Text = 10500

                input_units = "ohms"  ' displays a value when you load a configuration
                in_min = 5
                in_max = 10050


                ' Two one-to-one pairs, (10,10) and (10500,10500); the other pairs are cleared
                ' through fp(43).
                TX_CONFIG.fp(0) = 10
                TX_CONFIG.fp(1) = 10
                TX_CONFIG.fp(2) = 10500
                TX_CONFIG.fp(3) = 10500

                For I As Integer = 4 To 43
                    TX_CONFIG.fp(I) = 0
                Next I
                TX_CONFIG.config_output_floats(0) = 0

                TX_CONFIG.config_output_floats(1) = 10500

                min_process = -1000000
                max_process = 1000000
                UpDownOutLow.Minimum = min_process
                UpDownOutLow.Maximum = max_process
                UpDownOutHigh.Minimum = min_process
                UpDownOutHigh.Maximum = max_process

            End If
            ' Runs even while loading, in which case it takes its loading branch. Otherwise it
            ' replaces in_min and in_max with config_input_float(0) and (1), 10 and 10500 here.
            write_TX_config_to_editor()
            Warning.Visible = True

        End If


    End Sub


    ''' <summary>
    ''' The slide-wire counterpart of the resistance handler: it sets a -0.5 to 100.5 % input and a
    ''' 4-segment line, then refills the editor.
    ''' </summary>
    Private Sub RadButtInSlide_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtInSlide.CheckedChanged

        If RadButtInSlide.Checked = True Then
            Mode = "PROCESS"

            TX_CONFIG.title = "Slide Wire"
            LBLtITLE.Text = "Slide Wire"


            If loading = False Then
                TX_CONFIG.config_input_float(0) = -5 * 10 ^ -1
                TX_CONFIG.config_input_float(1) = 1005 * 10 ^ -1


                TX_CONFIG.config_input_byte(3) = 1

                txtSignalRangeLow.Text = 0
                txtSignalRangeLow.Text = 100
                ' Fires Segments_ValueChanged, which stores 4 as the segment count and redraws the
                ' grid.
                Segments.Value = 4 'default to this as master edi for controlcal want everition to look the same.

                input_units = "%"  ' displays a value when you load a configuration
                TX_CONFIG.units = "PV"
                in_min = -5 * 10 ^ -1
                in_max = 105


                ' The pairs (-0.5,0), (0,0), (100,100) and (100.5,100) are flat outside 0 to 100
                ' %, so a reading of 100.3 % gives 100.
                TX_CONFIG.fp(0) = -5 * 10 ^ -1
                TX_CONFIG.fp(1) = 0
                TX_CONFIG.fp(2) = 0
                TX_CONFIG.fp(3) = 0
                TX_CONFIG.fp(4) = 100
                TX_CONFIG.fp(5) = 100
                TX_CONFIG.fp(6) = 1005 * 10 ^ -1
                TX_CONFIG.fp(7) = 100

                For I As Integer = 8 To 43
                    TX_CONFIG.fp(I) = 0
                Next I
                TX_CONFIG.config_output_floats(0) = 0

                TX_CONFIG.config_output_floats(1) = 100

                min_process = -1000000
                max_process = 1000000
                UpDownOutLow.Minimum = min_process
                UpDownOutLow.Maximum = max_process
                UpDownOutHigh.Minimum = min_process
                UpDownOutHigh.Maximum = max_process


            End If
            Warning.Visible = True
            write_TX_config_to_editor()

        End If
    End Sub

    ''' <summary>
    ''' Copies the grid into TX_CONFIG whenever focus leaves it. The txtTagNumber1.Focus calls in
    ''' the button handlers rely on this to commit grid edits.
    ''' </summary>
    Private Sub DataGridChannel1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridChannel1.LostFocus
        write_editor_into_TX_config()


    End Sub
    ''' <summary>
    ''' Copying the editor on entry also resets the control's Minimum and Maximum from min_process
    ''' and max_process.
    ''' </summary>
    Private Sub UpDownOutLow_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutLow.GotFocus
        write_editor_into_TX_config()

    End Sub
    Private Sub UpDownOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutLow.ValueChanged
        Set_Update()
    End Sub
    Private Sub UpDownOutHigh_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.GotFocus
        write_editor_into_TX_config()

    End Sub
    Private Sub UpDownOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.ValueChanged
        Set_Update()

    End Sub
    ''' <summary>
    ''' The error output goes into TX_CONFIG as soon as it changes, not only when the editor is
    ''' copied.
    ''' </summary>
    Private Sub ErrorOutSignal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErrorOutSignal.ValueChanged
        TX_CONFIG.config_output_floats(2) = ErrorOutSignal.Value
        Set_Update()

    End Sub

    ''' <summary>
    ''' Sets the low process output to the live process value. It first runs the READPROCESS handler
    ''' to refresh the labels, then reads again for the value itself.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click

        Dim Ft_status As FT_ERRORS
        Timer1.Enabled = False

        Cursor = Cursors.WaitCursor

        On Error GoTo err_

        ToolStripButton1_Click(1, Nothing)
        Ft_status = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)


        If Ft_status = FT_ERRORS.FT_OK Then

            ' The comparisons are strict, so a reading equal to Minimum or Maximum is refused with
            ' the message.
            If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutLow.Minimum Then


                UpDownOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else : MessageBox.Show("value outside process range!")

            End If
            Timer1.Enabled = True
            Warning.Visible = True
            Cursor = Cursors.Default
            Exit Sub
        End If
err_:

        Timer1.Enabled = True
        Cursor = Cursors.Default
        Warning.Visible = True


    End Sub
    ''' <summary>
    ''' The high-scale counterpart of cmdCal4mA_Click, with the same strict range test.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click

        Dim Ft_status As FT_ERRORS
        Timer1.Enabled = False

        Cursor = Cursors.WaitCursor


        On Error GoTo err_
        ToolStripButton1_Click(1, Nothing)
        Ft_status = USB_LOOP.Command_READ_TTx200_PROCESS(dserial, MY_PROCESS_DATA)
        If Ft_status = FT_ERRORS.FT_OK Then 'show data in correct units 

            If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutHigh.Minimum Then
                UpDownOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
            Else : MessageBox.Show("value outside process range!")
            End If
            Timer1.Enabled = True
            Cursor = Cursors.Default
            Warning.Visible = True

            Exit Sub
        End If

err_:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        Warning.Visible = True

    End Sub
    Private Sub clear_process_data()

        lblIn1Signal.Text = ""
        lblCh1Proces.Text = ""
        lblOut1Signal.Text = ""
        lblCh1PerOut.Text = ""

    End Sub

    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.ValueChanged

        Set_Update()

    End Sub

    ''' <summary>
    ''' Stores the new count and rebuilds the grid from fp. Going from 4 to 6 adds rows built from
    ''' fp(8) to fp(11), which hold whatever those entries contain.
    ''' </summary>
    Private Sub Segments_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Segments.ValueChanged


        TX_CONFIG.config_input_byte(2) = Segments.Value
        Draw_X_Y_Grid1()
        Set_Update()


    End Sub

    Private Sub DataGridChannel1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridChannel1.GotFocus

    End Sub
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim fullPathX As String
        Dim SF As New specialfolder
        ' Opens the help file under the common application data folder with the program associated
        ' with its type.
        fullPathX = SF.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\TTR200V_Help.pdf"

        System.Diagnostics.Process.Start(fullPathX)


    End Sub
    ''' <summary>
    ''' Marks the editor as changed since the last read or write: it shows the warning and hides the
    ''' live calibration controls until clr_update runs.
    ''' </summary>
    Private Sub Set_Update()
        Warning.Visible = True
        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        labelLiveCal.Visible = False

    End Sub

    ''' <summary>
    ''' Shows the live calibration controls again; called after a read, after a successful write,
    ''' and at load.
    ''' </summary>
    Private Sub clr_update()
        cmdCal4mA.Enabled = True
        cmdCal4mA.Visible = True
        cmdCal20mA.Enabled = True
        cmdCal20mA.Visible = True
        labelLiveCal.Visible = True

    End Sub

    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim fullPathX As String
        Dim SF As New specialfolder
        fullPathX = SF.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\HTR200V User Guide.pdf"

        System.Diagnostics.Process.Start(fullPathX)

    End Sub

    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserGuideToolStripMenuItem.Click
        Dim fullPathX As String
        Dim SF As New specialfolder
        fullPathX = SF.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" + Supplier_Name + "\USB Speed Link Data\USB_Link\Help\TTR200V_Help.pdf"

        System.Diagnostics.Process.Start(fullPathX)


    End Sub

    ''' <summary>
    ''' Starts a recording. EventCount is reset and the scan interval is set from minutes, so 2
    ''' minutes gives 120000 ms.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True

        EventCount = 0
        Timerscan.Interval = ScanRate.Value * 60000
        ' Enabled before start_scan, whose failure path disables it again.
        Timerscan.Enabled = True
        ' The first read and log row happen at once; Timerscan handles the ones after it.
        start_scan()

        ToolStripButtonScan.ForeColor = Color.Black
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ButtonHalt.Focus()


    End Sub

    ''' <summary>
    ''' Stops the scan and the flashing icon and hides the record panel; the next recording needs
    ''' ButtonScreen again.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        lblMonitor.Visible = False
        lblMonitor.Text = ""
        lblMonitor.ForeColor = Color.Black
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False


    End Sub


    ''' <summary>
    ''' Applies a new period immediately, even during a recording; 0.5 minutes gives 30000 ms.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = ScanRate.Value * 60000

    End Sub


    ''' <summary>
    ''' Close reports UserClosing, so FormClosing cancels it and hides the form instead.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Close()


    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()


    End Sub

    ''' <summary>
    ''' Draws 1-based row numbers in the row header. The string "1" is added to RowIndex as a
    ''' number, so row index 0 is drawn as 1.
    ''' </summary>
    Private Sub DataGridChannel1_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DataGridChannel1.RowPostPaint

        Using b = New SolidBrush(DataGridChannel1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)),
                DataGridChannel1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter


        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26
    End Sub
    ''' <summary>
    ''' Alternates the write icon on each tick while the pointer is over the button, using the
    ''' Static flag kept between ticks.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Static writeicon As Boolean
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200

    End Sub
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Static readicon As Boolean
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If

        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36

    End Sub
    ''' <summary>
    ''' Alternates the record icon on each tick while a recording is running.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Static recordicon As Boolean
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle

        End If
        recordicon = Not recordicon
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter

        ToolStripButtonScan.Image = My.Resources.record8red

    End Sub

    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue


    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black


    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If


    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If

    End Sub

    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue

    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3

    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub
    ''' <summary>
    ''' Alternates the warning icon on each tick to draw attention to it.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer5.Tick
        Static sync As Boolean
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' Any change in the warning's visibility starts the icon animation at 200 ms.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True


    End Sub

    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub


End Class
