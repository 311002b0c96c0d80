' Event handlers for the two-channel device editor: they copy control edits into the shared DATA_1
' and DATA_2 records, load fixed preset ranges for current or voltage input and send them to the
' device, and run the recording and calibration panels. A preset is written straight into the
' channel record and then shown through ConfigToEditor. A device write goes the other way:
' EditorToConfig reads the controls back, then WriteComms sends them. Each device call sets
' initiliseUsbTimeout and BLOCK_ADDRESS first, and is wrapped by USB_Busy being set to True and
' then back to False. ToolStripWarning marks unsaved edits: editor changes show it and finished
' config writes hide it.
Imports System.Data.OleDb
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing


Partial Public Class VALNOTRA1750
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires on both check and uncheck, but only the checked case does anything. It resets channel
    ''' 2 to the current-input preset and leaves the record in a known state rather than mixing old
    ''' and new settings.
    ''' </summary>
    Private Sub RadButtIn2mA_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtIn2mA.CheckedChanged
        ' The loading guard stops code that sets the radio buttons while loading a config from
        ' overwriting the loaded channel 2 record with the preset.
        If loading = True Then Exit Sub

        Dim j As Integer
        If RadButtIn2mA.Checked Then
            Me.lblInfo_Output_2_range.Text = "Output 2 Range in mA"
            DATA_2.inputLin(0) = -55
            DATA_2.inputLin(1) = -55
            DATA_2.inputLin(2) = 0
            DATA_2.inputLin(3) = 0
            DATA_2.inputLin(4) = 55
            DATA_2.inputLin(5) = 55
            DATA_2.inputLin(6) = 0
            DATA_2.inputLin(7) = 0
            ' inputLin must hold at least 44 entries. Only the first eight get the preset pattern,
            ' and every entry from 8 to 43 is zeroed.
            For j = 8 To 43
                DATA_2.inputLin(j) = 0
            Next j
            DATA_2.inputString = VALNOTRA1750_MODEL
            DATA_2.tag_number = "Channel 2"
            DATA_2.unitsString = "PV"
            ' The range is stored twice, 4 and 20 in slots 0-1 and again in 2-3. The voltage
            ' handler puts 0 and 10 in the same slots.
            DATA_2.inputValue(0) = 4
            DATA_2.inputValue(1) = 20
            DATA_2.inputValue(2) = 4
            DATA_2.inputValue(3) = 20
            DATA_2.inputInt(0) = 0
            DATA_2.inputInt(1) = 1
            DATA_2.inputInt(2) = 3
            ' inputInt(3) is the one preset integer that differs between modes: 4 here and 5 in
            ' the voltage preset. Slots 0 to 2 are the same in both.
            DATA_2.inputInt(3) = 4
            ' Only outAnaValue(6) is set. The output range slots 0 and 1, and slots 4 and 5
            ' written by the up-down controls, keep their earlier values, unlike in mA_CAL_2.
            DATA_2.outAnaValue(6) = 1000
            For j = 0 To 7
                DATA_2.outTripValue(j) = 0
            Next
            For j = 0 To 7
                DATA_2.outTripInt(j) = 0
            Next
            For j = 0 To 7
                DATA_2.mathValue(j) = 0
            Next
            For j = 0 To 7
                DATA_2.expansionValue(j) = 0
            Next
            For j = 0 To 7
                DATA_2.expantionInt(j) = 0
            Next

            ' ConfigToEditor runs after the record is complete so the controls show the new
            ' preset. Nothing is sent to the device, which is why the change warning is raised.
            ConfigToEditor(2)
            ToolStripWarning.Visible = True 'The config has changed
        End If
    End Sub

    ''' <summary>
    ''' Voltage counterpart of the handler above, with the same loading guard and the same cleared
    ''' slots. It differs only in the 0 to 10 range values and in inputInt(3) = 5.
    ''' </summary>
    Private Sub RadButtIn2Volts_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadButtIn2Volts.CheckedChanged
        If loading = True Then Exit Sub
        Dim j As Integer

        If RadButtIn2Volts.Checked Then
            Me.lblInfo_Output_2_range.Text = "Output 2 Range in Volts"
            DATA_2.inputLin(0) = -55
            DATA_2.inputLin(1) = -55
            DATA_2.inputLin(2) = 0
            DATA_2.inputLin(3) = 0
            DATA_2.inputLin(4) = 55
            DATA_2.inputLin(5) = 55
            DATA_2.inputLin(6) = 0
            DATA_2.inputLin(7) = 0
            For j = 8 To 43
                DATA_2.inputLin(j) = 0
            Next j
            DATA_2.inputString = VALNOTRA1750_MODEL
            DATA_2.tag_number = "Channel 2"
            DATA_2.unitsString = "PV"
            DATA_2.inputValue(0) = 0
            DATA_2.inputValue(1) = 10
            DATA_2.inputValue(2) = 0
            DATA_2.inputValue(3) = 10
            DATA_2.inputInt(0) = 0
            DATA_2.inputInt(1) = 1
            DATA_2.inputInt(2) = 3
            DATA_2.inputInt(3) = 5
            DATA_2.outAnaValue(6) = 1000
            For j = 0 To 7
                DATA_2.outTripValue(j) = 0
            Next
            For j = 0 To 7
                DATA_2.outTripInt(j) = 0
            Next
            For j = 0 To 7
                DATA_2.mathValue(j) = 0
            Next
            For j = 0 To 7
                DATA_2.expansionValue(j) = 0
            Next
            For j = 0 To 7
                DATA_2.expantionInt(j) = 0
            Next

            ConfigToEditor(2)
            ToolStripWarning.Visible = True 'The config has changed
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke is copied into the record unchecked and untrimmed, so an empty box gives an
    ''' empty tag. There is no loading guard, so setting the text from code also shows the warning.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        DATA_1.tag_number = Me.txtTagNumber1.Text
        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    Private Sub txtTagNumber2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber2.TextChanged
        DATA_2.tag_number = Me.txtTagNumber2.Text
        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    ''' <summary>
    ''' The up-down controls map to fixed slots: a Low control writes outAnaValue(4) and a High
    ''' control writes outAnaValue(5) of its channel's record. Nothing keeps low below high.
    ''' </summary>
    Private Sub upDownOut1Low_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles upDownOut1Low.ValueChanged
        DATA_1.outAnaValue(4) = upDownOut1Low.Value
        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    Private Sub UpDownOut1High_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut1High.ValueChanged
        DATA_1.outAnaValue(5) = UpDownOut1High.Value
        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    Private Sub UpDownOut2Low_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut2Low.ValueChanged
        DATA_2.outAnaValue(4) = UpDownOut2Low.Value
        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    Private Sub upDownOut1Low_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles upDownOut1Low.GotFocus
    End Sub

    Private Sub UpDownOut1High_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut1High.GotFocus
    End Sub

    Private Sub UpDownOut2High_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut2High.GotFocus
    End Sub

    Private Sub UpDownOut2Low_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut2Low.GotFocus
    End Sub

    Private Sub UpDownOut2High_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut2High.ValueChanged
        DATA_2.outAnaValue(5) = UpDownOut2High.Value
        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    ''' <summary>
    ''' Counts calls, not time, in a Static local kept for the life of the form instance. On the
    ''' 100001st call since the last reset it forces USB_Busy to False and starts the count again at
    ''' zero; on earlier calls it only increments.
    ''' </summary>
    Private Sub USB_Timeout()
        Static TimeOut As Integer = 0
        TimeOut += 1
        If TimeOut > 100000 Then
            USB_Busy = False
            TimeOut = 0
        End If
    End Sub

    ''' <summary>
    ''' Starts recording. Both timers are enabled and start_scan is called before the panel and the
    ''' Halt button are shown. The Start button is then hidden, focus moves to Halt, and RECORD_HALT
    ''' is cleared last, while the timers are already running.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click

        Timer4.Enabled = True
        EventCount = 0
        start_scan()
        Me.ToolStripButtonScan.ForeColor = System.Drawing.Color.Black
        Timerscan.Enabled = True
        Me.PanelMonitor.Visible = True
        Me.ButtonHalt.Visible = True
        Me.ButtonScreen.Visible = False
        Me.lblMonitor.Text = "RECORDING"
        Me.lblMonitor.ForeColor = System.Drawing.Color.Red
        Me.ButtonHalt.Focus()
        RECORD_HALT = 0
    End Sub

    ''' <summary>
    ''' Stops both timers and resets EventCount. Both the Halt and Start buttons end up hidden, and
    ''' RECORD_HALT is not changed here.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        Me.ToolStripButtonScan.Image = My.Resources.record8
        Me.PanelMonitor.Visible = False
        Me.ButtonHalt.Visible = False
        Me.ButtonScreen.Visible = False
        Me.ButtonScreen.BackColor = System.Drawing.Color.LightGray
        Timerscan.Enabled = False
        EventCount = 0

    End Sub

    ''' <summary>
    ''' ScanRate is taken as minutes and turned into milliseconds; for example, 0.5 gives 30000 and
    ''' 2 gives 120000. CInt rounds to a whole millisecond and overflows above about 35791 minutes.
    ''' The Forms timer accepts only intervals of at least one millisecond.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = CInt(ScanRate.Value * 60000)
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Close()
    End Sub

    ''' <summary>
    ''' The help PDF path is built under the all-users application data folder, inside a folder
    ''' named by Supplier_Name. Process.Start opens it with the program registered for PDF files and
    ''' throws if the file or a handler is missing.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.Click

        Dim specialfolder As New specialfolder() 'Show folder where data is held
        Dim Urlpath As String = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA1750.pdf"
        System.Diagnostics.Process.Start(Urlpath)
    End Sub

    ''' <summary>
    ''' These three controls only raise the change warning. Their values are not copied into DATA_1
    ''' or DATA_2 here.
    ''' </summary>
    Private Sub CboResolution1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboResolution1.SelectedIndexChanged

        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    Private Sub ValueLoadComCH2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValueLoadComCH2.ValueChanged
        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    Private Sub ValueLoadComCH1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValueLoadComCH1.ValueChanged
        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    ''' <summary>
    ''' Opening and closing the calibration panel only changes its visibility and sends nothing to
    ''' the device.
    ''' </summary>
    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCalibration.Visible = True

    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCalibration.Visible = False
    End Sub

    ''' <summary>
    ''' Loads the current-input preset into channel 1 and shows it without writing to the device.
    ''' Unlike the channel 2 version, it also sets every outAnaInt slot from 0 to 7, with only slot
    ''' 2 set to 1, and clears commsInt(7).
    ''' </summary>
    Public Sub mA_CAL_1()

        Dim j As Integer
        DATA_1.inputLin(0) = -55
        DATA_1.inputLin(1) = -55
        DATA_1.inputLin(2) = 0
        DATA_1.inputLin(3) = 0
        DATA_1.inputLin(4) = 55
        DATA_1.inputLin(5) = 55
        DATA_1.inputLin(6) = 0
        DATA_1.inputLin(7) = 0
        For j = 8 To 43
            DATA_1.inputLin(j) = 0
        Next j
        DATA_1.inputString = VALNOTRA1750_MODEL
        DATA_1.tag_number = "Channel 1"
        DATA_1.unitsString = "PV"
        DATA_1.inputValue(0) = 4
        DATA_1.inputValue(1) = 20
        DATA_1.inputValue(2) = 4
        DATA_1.inputValue(3) = 20
        DATA_1.inputInt(0) = 0
        DATA_1.inputInt(1) = 1
        DATA_1.inputInt(2) = 3
        DATA_1.inputInt(3) = 4
        ' In every calibration preset, output range slots 0 and 1 follow the input range: 4 to 20
        ' here and 0 to 10 in the voltage presets.
        DATA_1.outAnaValue(0) = 4
        DATA_1.outAnaValue(1) = 20
        DATA_1.outAnaInt(0) = 0
        DATA_1.outAnaInt(1) = 0
        DATA_1.outAnaInt(2) = 1
        DATA_1.outAnaInt(3) = 0
        DATA_1.outAnaInt(4) = 0
        DATA_1.outAnaInt(5) = 0
        DATA_1.outAnaInt(6) = 0
        DATA_1.outAnaInt(7) = 0
        For j = 0 To 7
            DATA_1.outTripValue(j) = 0
        Next
        For j = 0 To 7
            DATA_1.outTripInt(j) = 0
        Next
        For j = 0 To 7
            DATA_1.mathValue(j) = 0
        Next
        For j = 0 To 7
            DATA_1.expansionValue(j) = 0
        Next
        For j = 0 To 7
            DATA_1.expantionInt(j) = 0
        Next

        DATA_1.commsInt(7) = 0

        ConfigToEditor(1)
        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    ''' <summary>
    ''' Channel 2 version of mA_CAL_1. It leaves outAnaInt and commsInt unchanged. Unlike the
    ''' channel 2 radio handler, it sets output slots 0 and 1 but not slot 6.
    ''' </summary>
    Public Sub mA_CAL_2()

        Dim j As Integer
        DATA_2.inputLin(0) = -55
        DATA_2.inputLin(1) = -55
        DATA_2.inputLin(2) = 0
        DATA_2.inputLin(3) = 0
        DATA_2.inputLin(4) = 55
        DATA_2.inputLin(5) = 55
        DATA_2.inputLin(6) = 0
        DATA_2.inputLin(7) = 0
        For j = 8 To 43
            DATA_2.inputLin(j) = 0
        Next j
        DATA_2.inputString = VALNOTRA1750_MODEL
        DATA_2.tag_number = "Channel 2"
        DATA_2.unitsString = "PV"
        DATA_2.inputValue(0) = 4
        DATA_2.inputValue(1) = 20
        DATA_2.inputValue(2) = 4
        DATA_2.inputValue(3) = 20
        DATA_2.inputInt(0) = 0
        DATA_2.inputInt(1) = 1
        DATA_2.inputInt(2) = 3
        DATA_2.inputInt(3) = 4
        DATA_2.outAnaValue(0) = 4
        DATA_2.outAnaValue(1) = 20
        For j = 0 To 7
            DATA_2.outTripValue(j) = 0
        Next
        For j = 0 To 7
            DATA_2.outTripInt(j) = 0
        Next
        For j = 0 To 7
            DATA_2.mathValue(j) = 0
        Next
        For j = 0 To 7
            DATA_2.expansionValue(j) = 0
        Next
        For j = 0 To 7
            DATA_2.expantionInt(j) = 0
        Next


        ConfigToEditor(2)
        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    ''' <summary>
    ''' Voltage preset for channel 1. It uses 0 and 10 in place of 4 and 20 and sets inputInt(3) to
    ''' 5. It clears commsInt(7) like mA_CAL_1 but leaves outAnaInt unchanged.
    ''' </summary>
    Public Sub Volts_CAL_1()

        Dim j As Integer
        DATA_1.inputLin(0) = -55
        DATA_1.inputLin(1) = -55
        DATA_1.inputLin(2) = 0
        DATA_1.inputLin(3) = 0
        DATA_1.inputLin(4) = 55
        DATA_1.inputLin(5) = 55
        DATA_1.inputLin(6) = 0
        DATA_1.inputLin(7) = 0
        For j = 8 To 43
            DATA_1.inputLin(j) = 0
        Next j
        DATA_1.inputString = VALNOTRA1750_MODEL
        DATA_1.tag_number = "Channel 1"
        DATA_1.unitsString = "PV"
        DATA_1.inputValue(0) = 0
        DATA_1.inputValue(1) = 10
        DATA_1.inputValue(2) = 0
        DATA_1.inputValue(3) = 10
        DATA_1.inputInt(0) = 0
        DATA_1.inputInt(1) = 1
        DATA_1.inputInt(2) = 3
        DATA_1.inputInt(3) = 5
        DATA_1.outAnaValue(0) = 0
        DATA_1.outAnaValue(1) = 10
        For j = 0 To 7
            DATA_1.outTripValue(j) = 0
        Next
        For j = 0 To 7
            DATA_1.outTripInt(j) = 0
        Next
        For j = 0 To 7
            DATA_1.mathValue(j) = 0
        Next
        For j = 0 To 7
            DATA_1.expansionValue(j) = 0
        Next
        For j = 0 To 7
            DATA_1.expantionInt(j) = 0
        Next

        DATA_1.commsInt(7) = 0


        ConfigToEditor(1)
        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    ''' <summary>
    ''' Voltage preset for channel 2, the same as Volts_CAL_1 without the commsInt change.
    ''' </summary>
    Public Sub Volts_CAL_2()

        Dim j As Integer
        DATA_2.inputLin(0) = -55
        DATA_2.inputLin(1) = -55
        DATA_2.inputLin(2) = 0
        DATA_2.inputLin(3) = 0
        DATA_2.inputLin(4) = 55
        DATA_2.inputLin(5) = 55
        DATA_2.inputLin(6) = 0
        DATA_2.inputLin(7) = 0
        For j = 8 To 43
            DATA_2.inputLin(j) = 0
        Next j
        DATA_2.inputString = VALNOTRA1750_MODEL
        DATA_2.tag_number = "Channel 2"
        DATA_2.unitsString = "PV"
        DATA_2.inputValue(0) = 0
        DATA_2.inputValue(1) = 10
        DATA_2.inputValue(2) = 0
        DATA_2.inputValue(3) = 10
        DATA_2.inputInt(0) = 0
        DATA_2.inputInt(1) = 1
        DATA_2.inputInt(2) = 3
        DATA_2.inputInt(3) = 5
        DATA_2.outAnaValue(0) = 0
        DATA_2.outAnaValue(1) = 10
        For j = 0 To 7
            DATA_2.outTripValue(j) = 0
        Next
        For j = 0 To 7
            DATA_2.outTripInt(j) = 0
        Next
        For j = 0 To 7
            DATA_2.mathValue(j) = 0
        Next
        For j = 0 To 7
            DATA_2.expansionValue(j) = 0
        Next
        For j = 0 To 7
            DATA_2.expantionInt(j) = 0
        Next

        ConfigToEditor(2)
        ToolStripWarning.Visible = True 'The config has changed
    End Sub

    ''' <summary>
    ''' Shows only the 20mA and 50mA calibration buttons for both channels, loads both current
    ''' presets, and writes the result to the device.
    ''' </summary>
    Private Sub ButtonCalCurrent_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ButtonCal20mAIn_1.Visible = True
        ButtonCal50mAIn_1.Visible = True
        ButtonCal10VIn_1.Visible = False
        ButtonCal50VIn_1.Visible = False
        ButtonCal20mAIn_2.Visible = True
        ButtonCal50mAIn_2.Visible = True
        ButtonCal10VIn_2.Visible = False
        ButtonCal50VIn_2.Visible = False
        ButtonCal0VIn_1.Visible = False
        ButtonCal0VIn_2.Visible = False

        ' Each preset already calls ConfigToEditor. The repeated calls refresh both channels again
        ' so that EditorToConfig, just before the write, reads the preset back from the controls.
        mA_CAL_1()
        mA_CAL_2()
        ConfigToEditor(1)
        ConfigToEditor(2)
        txtTagNumber1.Focus()

        ' USB_Busy stays True from before initiliseUsbTimeout until write_config returns.
        ' BLOCK_ADDRESS is 1 for config writes and 0 for the self-cal commands below. Only
        ' write_config(1, ...) is called here, while the factory reset also calls write_config(2,
        ' ...).
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 1
        EditorToConfig(1)
        EditorToConfig(2)
        WriteComms.write_config(1, VendorID, ProductID)
        USB_Busy = False
        ToolStripWarning.Visible = False      'writing the config so get rid of warning
    End Sub


    ''' <summary>
    ''' Each self-cal button sends one self_cal call. The first argument is the channel, and the
    ''' second is fixed per button: 0 for 0V, 1 for 20mA, 2 for 50mA, 3 for 10V and 4 for 50V. After
    ''' sending, the button hides itself, so each point is sent once until a Voltage or Current
    ''' button shows it again.
    ''' </summary>
    Private Sub ButtonCal0VIn_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal0VIn_1.Click
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        WriteComms.self_cal(1, 0, VendorID, ProductID)
        USB_Busy = False
        ButtonCal0VIn_1.Visible = False
    End Sub

    Private Sub ButtonCal10VIn_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal10VIn_1.Click
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        WriteComms.self_cal(1, 3, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10VIn_1.Visible = False
    End Sub

    Private Sub ButtonCal50VIn_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal50VIn_1.Click
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        WriteComms.self_cal(1, 4, VendorID, ProductID)
        USB_Busy = False
        ButtonCal50VIn_1.Visible = False
    End Sub

    Private Sub ButtonCal20mAIn_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal20mAIn_1.Click
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        WriteComms.self_cal(1, 1, VendorID, ProductID)
        USB_Busy = False
        ButtonCal20mAIn_1.Visible = False
    End Sub

    Private Sub ButtonCal50mAIn_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal50mAIn_1.Click
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        WriteComms.self_cal(1, 2, VendorID, ProductID)
        USB_Busy = False
        ButtonCal50mAIn_1.Visible = False
    End Sub

    ''' <summary>
    ''' The channel 2 buttons repeat the channel 1 handlers with 2 as the first self_cal argument
    ''' and the same second-argument codes.
    ''' </summary>
    Private Sub ButtonCal0VIn_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal0VIn_2.Click
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        WriteComms.self_cal(2, 0, VendorID, ProductID)
        USB_Busy = False
        ButtonCal0VIn_2.Visible = False
    End Sub

    Private Sub ButtonCal10VIn_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal10VIn_2.Click
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        WriteComms.self_cal(2, 3, VendorID, ProductID)
        USB_Busy = False
        ButtonCal10VIn_2.Visible = False
    End Sub

    Private Sub ButtonCal50VIn_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal50VIn_2.Click
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        WriteComms.self_cal(2, 4, VendorID, ProductID)
        USB_Busy = False
        ButtonCal50VIn_2.Visible = False
    End Sub

    Private Sub ButtonCal20mAIn_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal20mAIn_2.Click
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        WriteComms.self_cal(2, 1, VendorID, ProductID)
        USB_Busy = False
        ButtonCal20mAIn_2.Visible = False
    End Sub

    Private Sub ButtonCal50mAIn_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCal50mAIn_2.Click
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 0
        WriteComms.self_cal(2, 2, VendorID, ProductID)
        USB_Busy = False
        ButtonCal50mAIn_2.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the 0V, 10V and 50V buttons for both channels and hides the current ones. It then
    ''' loads the voltage presets and writes them with the same steps as the current button. The
    ''' wait cursor is set first and restored only after USB_Busy is cleared.
    ''' </summary>
    Private Sub ButtonCalVoltageIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalVoltageIn.Click
        Cursor = Cursors.WaitCursor
        ButtonCal20mAIn_1.Visible = False
        ButtonCal50mAIn_1.Visible = False
        ButtonCal10VIn_1.Visible = True
        ButtonCal50VIn_1.Visible = True
        ButtonCal20mAIn_2.Visible = False
        ButtonCal50mAIn_2.Visible = False
        ButtonCal10VIn_2.Visible = True
        ButtonCal50VIn_2.Visible = True
        ButtonCal0VIn_1.Visible = True
        ButtonCal0VIn_2.Visible = True
        Volts_CAL_1()
        Volts_CAL_2()
        ConfigToEditor(1)
        ConfigToEditor(2)
        txtTagNumber1.Focus()
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 1
        EditorToConfig(1)
        EditorToConfig(2)
        WriteComms.write_config(1, VendorID, ProductID)

        USB_Busy = False
        Cursor = Cursors.Default
        ToolStripWarning.Visible = False  'writing the config so get rid of warning
    End Sub

    ''' <summary>
    ''' Same steps as the voltage button, but it shows the 20mA and 50mA buttons, loads the current
    ''' presets, and leaves the cursor unchanged.
    ''' </summary>
    Private Sub ButtonCalCurrentIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalCurrentIn.Click
        ButtonCal20mAIn_1.Visible = True
        ButtonCal50mAIn_1.Visible = True
        ButtonCal10VIn_1.Visible = False
        ButtonCal50VIn_1.Visible = False

        ButtonCal20mAIn_2.Visible = True
        ButtonCal50mAIn_2.Visible = True
        ButtonCal10VIn_2.Visible = False
        ButtonCal50VIn_2.Visible = False
        ButtonCal0VIn_1.Visible = False
        ButtonCal0VIn_2.Visible = False

        mA_CAL_1()
        mA_CAL_2()

        ConfigToEditor(1)
        ConfigToEditor(2)
        txtTagNumber1.Focus()
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        BLOCK_ADDRESS = 1
        EditorToConfig(1)
        EditorToConfig(2)
        WriteComms.write_config(1, VendorID, ProductID)
        USB_Busy = False
        ToolStripWarning.Visible = False      'writing the config so get rid of warning

    End Sub

    ''' <summary>
    ''' DefaultToEditor runs before anything else. Both channels are then refreshed through
    ''' ConfigToEditor, so any write below sends what EditorToConfig reads back from those controls.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        DefaultToEditor()
        Cursor = Cursors.WaitCursor
        ConfigToEditor(1)
        ConfigToEditor(2)
        txtTagNumber1.Focus()
        USB_Timeout()
        ' The write happens only when Active_operation is False. In that case write_config is
        ' called with 1 and then 2. Otherwise the defaults stay in the editor only, and
        ' ToolStripWarning keeps its current state.
        If Not Active_operation Then        'Reset button written to memory without warning beforehand
            USB_Busy = True
            initiliseUsbTimeout()
            BLOCK_ADDRESS = 1
            EditorToConfig(1)
            EditorToConfig(2)
            WriteComms.write_config(1, VendorID, ProductID)
            WriteComms.write_config(2, VendorID, ProductID)
            USB_Busy = False
            Active_operation = False
            ToolStripWarning.Visible = False      'writing the config so get rid of warning
        End If
        Cursor = Cursors.Default
    End Sub


End Class
