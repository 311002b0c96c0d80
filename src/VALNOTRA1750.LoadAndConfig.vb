' Manages the configuration form's lifecycle and copies settings between the two channel
' structures DATA_1 and DATA_2 and the editor controls. On load the form sets up controls and
' tooltips, fills both structures with defaults and shows them (DefaultToEditor, then
' ConfigToEditor for channels 1 and 2), and then connects over HID. EditorToConfig copies the
' controls back into the structures. The shared loading flag gates both copy methods: while it is
' True they leave the structures and controls alone, apart from the one assignment EditorToConfig
' makes first. A user close only hides the form and shows CallingForm again.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Partial Public Class VALNOTRA1750
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A user close is cancelled in FormClosing, so this handler is not reached by a normal close
    ''' of this form.
    ''' </summary>
    Private Sub VALNOTRA1750_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' For a non-user close, FormClosing exits early without cancelling, so this is where the
        ' HID link is dropped and the timers are stopped in that case.
        HIDDLLInterface.DisconnectFromHID()
        Timer1.Enabled = False
        Timerscan.Enabled = False

    End Sub

    ''' <summary>
    ''' Teardown here runs only for UserClosing; every other close reason goes on to FormClosed.
    ''' </summary>
    Private Sub VALNOTRA1750_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is cancelled and the form only hidden, so this same instance can be
        ' shown again later.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling keeps the form and its controls alive; both timers are then stopped so
        ' neither ticks while the form is hidden.
        e.Cancel = True
        Timer1.Enabled = False
        Timerscan.Enabled = False
        HIDDLLInterface.DisconnectFromHID()
        Me.Hide()

        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If

        ' Cleared so a later user close shows no caller unless CallingForm has been set again.
        CallingForm = Nothing

    End Sub

    Private Sub VALNOTRA1750_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TT As New ToolTip

        If HELP_ON Then
            ToolStripButtonHelp.Visible = True
        Else
            ToolStripButtonHelp.Visible = False
        End If

        ' Each ReDim gives upper bound 15 (16 elements) and cal_hex_buffer upper bound 255;
        ' without Preserve, any earlier contents are discarded each time the form loads.
        ReDim CAL_1.CalValue(15)
        ReDim CAL_1.expCalvalue(15)
        ReDim CAL_2.CalValue(15)
        ReDim CAL_2.expCalvalue(15)
        ReDim cal_hex_buffer(255)

        If Not CALIBRATION_ON Then
            Calibration.Visible = False
        Else
            Calibration.Visible = True
        End If


        Me.Text = VALNOTRA1750_MODEL & " " & VALNOTRA1750_TITLE
        ' Makes ConfigToEditor and EditorToConfig skip their copying while controls are being set;
        ' DefaultToEditor sets it to False again before it returns.
        loading = True
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ToolStripButtonScan.Visible = False
        lblIn1Signal.Visible = True
        PanelCalibration.Visible = False
        READPROCESS.Enabled = False
        READPROCESS.Visible = False

        CboResolution1.SelectedIndex = 0
        Panel3.Visible = False
        Panel4.Visible = False
        ' Hidden here, but the ConfigToEditor calls made from DefaultToEditor make it visible
        ' again, so after load it shows with the text set below.
        ToolStripWarning.Visible = False

        TT.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        TT.SetToolTip(CboResolution1, "Change sample rate")

        TT.SetToolTip(RadioButtonDualChannel, "Sets device to dual channel")
        TT.SetToolTip(RadioButtonSplitter, "Sets device to Splitter")
        TT.SetToolTip(txtTagNumber1, "Enter output 1 tag number (Up to 20 characters)")
        TT.SetToolTip(txtTagNumber2, "Enter output 2 tag number (Up to 20 characters)")
        TT.SetToolTip(upDownOut1Low, "Select or enter output 1 low scale process output value")
        TT.SetToolTip(UpDownOut1High, "Select or enter output 1 high scale process output value")
        TT.SetToolTip(UpDownOut2Low, "Select or enter Output 2 low scale process output value")
        TT.SetToolTip(UpDownOut2High, "Select or enter output 2 high scale process output value")
        TT.SetToolTip(RadButtOut1mA, "Select Output 1 mA output signal- full range (0 to 20) mA")
        TT.SetToolTip(RadButtOut1Volts, "Select Output1 one V output signal- full range (0 to 10) V")
        TT.SetToolTip(RadButtOut2mA, "Select Output 2 mA output signal- full range (0 to 20) mA")
        TT.SetToolTip(RadButtOut2V, "Select Output2 V output signal- full range (0 to 10) V")
        TT.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        TT.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")
        TT.SetToolTip(RadButtIn1mA, "Sets Input 1 as mA")
        TT.SetToolTip(RadButtIn1Volts, "Sets Input 1 as Volts")
        TT.SetToolTip(RadButtIn2mA, "Sets Input 2 as mA")
        TT.SetToolTip(RadButtIn2Volts, "Sets Input 2 as volts")
        TT.SetToolTip(UpDownIn1Low, "Select or Enter Input 1 low range value")
        TT.SetToolTip(UpDownIn1High, "Select or Enter Input 1 high range value")
        TT.SetToolTip(UpDownIn2Low, "Select or Enter Input 2 low range value")
        TT.SetToolTip(UpDownIn2High, "Select or Enter Input 2 high range value")

        ScanRate.Value = 1

        ' Shows default values in the editor before any device connection is attempted; on return
        ' loading is already False.
        DefaultToEditor()
        ConnectedTodevice = False
        ' ConnectedTodevice is cleared first, so it stays False unless something during or after
        ' this call sets it.
        HIDDLLInterface.ConnectToHID(Me)

        loading = False
        USB_Busy = False

        PanelMonitor.Visible = False

        ToolStripWarning.Text = "SYNC DEVICE"

    End Sub

    ''' <summary>
    ''' Copies DATA_1 or DATA_2 into the controls for the given channel; the resolution and
    ''' splitter/dual parts run for any channel value, and nothing at all is done while loading is
    ''' True.
    ''' </summary>
    Sub ConfigToEditor(ByVal channel As Byte)

        'copy config structure p to control lay out

        If loading = False Then

            ' Assigning a SelectedIndex outside the combo box's item range throws, so
            ' expantionInt(1) must be a valid item index.
            CboResolution1.SelectedIndex = DATA_1.expantionInt(1)

            'input to output 2
            If DATA_2.outAnaInt(1) = 0 Then

                ' Zero in DATA_2.outAnaInt(1) means splitter mode, which hides the second input's
                ' controls; any other value means dual channel. The defaults set it to 1, so the
                ' form opens in dual channel.
                Me.RadioButtonSplitter.Checked = True


                Label9.Visible = False
                Label25.Visible = False
                RadButtIn2mA.Visible = False
                RadButtIn2Volts.Visible = False
                Panel8.Visible = False
                Panel13.BackColor = Color.FromArgb(167, 205, 248)
                lblIn2Signal.Visible = False
            Else

                RadioButtonDualChannel.Checked = True

                Label9.Visible = True
                Label25.Visible = True
                RadButtIn2mA.Visible = True
                RadButtIn2Volts.Visible = True
                Panel8.Visible = True
                Panel13.BackColor = Color.FromArgb(142, 165, 230)
                lblIn2Signal.Visible = True
            End If

            ' The sync warning is shown after every copy into the editor, including the one made
            ' at load.
            ToolStripWarning.Visible = True

            If channel = 1 Then
                'current and volts 
                If DATA_1.outAnaInt(0) = 0 Then
                    RadButtOut1mA.Checked = True
                    RadButtOut1Volts.Checked = False


                    lblLoadCompCH1.Visible = False
                    ValueLoadComCH1.Visible = False

                Else
                    ' Any outAnaInt(0) other than 0 is shown as volts, including the 2 that
                    ' EditorToConfig writes when neither radio button is checked. Load
                    ' compensation is only visible for a volts output.
                    RadButtOut1mA.Checked = False
                    RadButtOut1Volts.Checked = True

                    lblLoadCompCH1.Visible = True
                    ValueLoadComCH1.Visible = True

                End If

                'ma as 4 (Current) and volts as 5 (Volt) 
                If DATA_1.inputInt(3) = 4 Then

                    ' Only 4 in inputInt(3) is shown as mA; any other value selects volts. In
                    ' splitter mode both range labels follow input 1's unit, while in dual channel
                    ' only the Range 1 label is updated here.
                    RadButtIn1mA.Checked = True
                    RadButtIn1Volts.Checked = False

                    If DATA_2.outAnaInt(1) = 0 Then
                        lblInfo_Output_1_range.Text = "Range 1 in mA"
                        lblInfo_Output_2_range.Text = "Range 2 in mA"
                    Else
                        lblInfo_Output_1_range.Text = "Range 1 in mA"
                    End If

                Else
                    RadButtIn1mA.Checked = False
                    RadButtIn1Volts.Checked = True

                    If DATA_2.outAnaInt(1) = 0 Then
                        lblInfo_Output_1_range.Text = "Range 1 in Volts"
                        lblInfo_Output_2_range.Text = "Range 2 in Volts"
                    Else
                        lblInfo_Output_1_range.Text = "Range 1 in Volts"
                    End If
                End If

                ' Index layout mirrors EditorToConfig: 0/1 are the input low/high, 4/5 the output
                ' low/high and 6 the load compensation. Assigning a value outside a
                ' NumericUpDown's Minimum..Maximum throws, so stored values must fit each
                ' control's range (the defaults include 100000 for load compensation).
                UpDownIn1Low.Value = DATA_1.outAnaValue(0)
                UpDownIn1High.Value = DATA_1.outAnaValue(1)

                txtTagNumber1.Text = DATA_1.tag_number

                upDownOut1Low.Value = DATA_1.outAnaValue(4)
                UpDownOut1High.Value = DATA_1.outAnaValue(5)
                ValueLoadComCH1.Value = DATA_1.outAnaValue(6)

            ElseIf channel = 2 Then

                'output 2 depends on control mode
                If DATA_2.outAnaInt(2) = 1 OrElse DATA_2.outAnaInt(2) = 5 OrElse DATA_2.outAnaInt(2) = 25 Then


                End If

                'current and volts 
                If DATA_2.outAnaInt(0) = 0 Then
                    ' Same mapping as channel 1: 0 means mA, and any other value means volts with
                    ' load compensation shown.
                    RadButtOut2mA.Checked = True
                    RadButtOut2V.Checked = False

                    lblLoadCompCH2.Visible = False
                    ValueLoadComCH2.Visible = False
                Else
                    RadButtOut2mA.Checked = False
                    RadButtOut2V.Checked = True

                    lblLoadCompCH2.Visible = True
                    ValueLoadComCH2.Visible = True
                End If

                'ma as 4 (Current) and volts as 5 (Volt) 
                If DATA_2.inputInt(3) = 4 Then
                    RadButtIn2mA.Checked = True
                    RadButtIn2Volts.Checked = False
                Else
                    RadButtIn2mA.Checked = False
                    RadButtIn2Volts.Checked = True

                End If


                ' Unlike channel 1, the channel 2 path leaves the range labels unchanged.
                UpDownIn2Low.Value = DATA_2.outAnaValue(0)
                UpDownIn2High.Value = DATA_2.outAnaValue(1)
                txtTagNumber2.Text = DATA_2.tag_number 'label information ch2 - two sided case

                UpDownOut2Low.Value = DATA_2.outAnaValue(4)
                UpDownOut2High.Value = DATA_2.outAnaValue(5)

                ValueLoadComCH2.Value = DATA_2.outAnaValue(6)
            Else
            End If


        End If

    End Sub

    Sub EditorToConfig(ByVal channel As Byte)


        ' Runs before the loading check, so DATA_1.inputInt(0) becomes 1 on every call, including
        ' calls for channel 2 and calls while loading; only the channel 1 branch replaces it with
        ' 2.
        DATA_1.inputInt(0) = 1

        ' With Resume Next at EH, a failing statement is skipped and the copy carries on, so a bad
        ' control value can leave a structure partly updated with no error shown.
        On Error GoTo EH

        If loading = False Then
            ' Written for any channel value, even one that reaches the error message below; an
            ' empty selection stores -1.
            DATA_1.expantionInt(1) = CboResolution1.SelectedIndex


            If channel = 1 Then

                'current or volts- affects out indirectly switches m1inaints
                DATA_1.outAnaInt(3) = 0

                ' Three states: 0 for mA, 1 for volts, and 2 when neither radio button is checked.
                If RadButtOut1mA.Checked = True Then
                    DATA_1.outAnaInt(0) = 0
                Else
                    If RadButtOut1Volts.Checked = True Then
                        DATA_1.outAnaInt(0) = 1
                    Else
                        DATA_1.outAnaInt(0) = 2
                    End If

                End If


                'ma as 4 (Current) and volts as 5 (Volt) 
                If Me.RadButtIn1mA.Checked Then
                    ' An unchecked mA button always stores 5, whether or not the volts button is
                    ' checked.
                    DATA_1.inputInt(3) = 4
                Else
                    DATA_1.inputInt(3) = 5
                End If

                ' These fixed values overwrite whatever the structure held, whatever the UI shows;
                ' they differ from DefaultToEditor's 4/20 input values and its inputInt(0) of 0.
                DATA_1.inputValue(0) = -55
                DATA_1.inputValue(1) = 55
                DATA_1.tag_number = txtTagNumber1.Text 'label information ch1
                DATA_1.inputValue(2) = -55
                DATA_1.inputValue(3) = 55

                DATA_1.inputLin(0) = -55
                DATA_1.inputLin(1) = -55
                DATA_1.inputLin(2) = 0
                DATA_1.inputLin(3) = 0
                DATA_1.inputLin(4) = 55
                DATA_1.inputLin(5) = 55

                DATA_1.inputInt(0) = 2 'input value to channel 1
                DATA_1.inputInt(1) = 1 'minimum log
                DATA_1.inputInt(2) = 3 'linearization on
                DATA_1.outAnaValue(3) = 0 'Conventional current
                ' Option Strict Off lets the Decimal control values convert implicitly; a
                ' conversion that fails is skipped by the error handler.
                DATA_1.outAnaValue(0) = UpDownIn1Low.Value
                DATA_1.outAnaValue(1) = UpDownIn1High.Value
                DATA_1.outAnaValue(4) = upDownOut1Low.Value
                DATA_1.outAnaValue(5) = UpDownOut1High.Value
                DATA_1.outAnaValue(6) = ValueLoadComCH1.Value
                DATA_1.outAnaValue(2) = 0 'reconfigure

            ElseIf channel = 2 Then

                'current or volts- affects out indirectly switches maints
                '0- mA, 1 - Volt, or 2 - Display
                DATA_2.outAnaInt(3) = 0
                If RadButtOut2mA.Checked = True Then
                    DATA_2.outAnaInt(0) = 0
                Else
                    If RadButtOut2V.Checked = True Then
                        DATA_2.outAnaInt(0) = 1
                    Else
                        DATA_2.outAnaInt(0) = 2
                    End If
                End If

                'ma as 4 (Current) and volts as 5 (Volt) 
                If Me.RadButtIn2mA.Checked Then
                    DATA_2.inputInt(3) = 4
                Else
                    DATA_2.inputInt(3) = 5
                End If

                DATA_2.inputValue(0) = -55
                DATA_2.inputValue(1) = 55
                DATA_2.tag_number = txtTagNumber2.Text  'label information ch2
                DATA_2.inputValue(2) = -55
                DATA_2.inputValue(3) = 55

                DATA_2.inputLin(0) = -55
                DATA_2.inputLin(1) = -55
                DATA_2.inputLin(2) = 0
                DATA_2.inputLin(3) = 0
                DATA_2.inputLin(4) = 55
                DATA_2.inputLin(5) = 55

                DATA_2.inputInt(0) = 2 'input value to channel 2
                DATA_2.inputInt(1) = 1 'minimum log
                DATA_2.inputInt(2) = 3 'linearization on
                DATA_2.outAnaValue(3) = 0 'Conventional current
                DATA_2.outAnaValue(0) = UpDownIn2Low.Value
                DATA_2.outAnaValue(1) = UpDownIn2High.Value
                DATA_2.outAnaValue(4) = UpDownOut2Low.Value
                DATA_2.outAnaValue(5) = UpDownOut2High.Value
                DATA_2.outAnaValue(6) = ValueLoadComCH2.Value
                DATA_2.outAnaValue(2) = 0 'reconfigure



            Else
                ' Reached for any channel other than 1 or 2, after the resolution has already been
                ' stored.
                MsgBox("error", vbCritical)
            End If
        End If

        ' Stops normal flow from falling into EH, because a Resume with no active error raises its
        ' own error.
        Exit Sub
EH: 'deal with all and assumptions
        ' Continues with the statement after the one that failed.
        Resume Next

    End Sub

    ''' <summary>
    ''' Resets every field this form uses in both channel structures to fixed defaults, then shows
    ''' them through ConfigToEditor.
    ''' </summary>
    Private Sub DefaultToEditor()
        Dim i As Byte

        ' Set first so control events raised during the reset do not copy half-reset values.
        loading = True 'supress event handler

        'default values
        'ChName configuration
        DATA_1.expantionInt(1) = 0

        DATA_1.inputLin(0) = -55
        DATA_1.inputLin(1) = -55

        DATA_1.inputLin(2) = 0
        DATA_1.inputLin(3) = 0

        DATA_1.inputLin(4) = 55
        DATA_1.inputLin(5) = 55

        DATA_1.inputLin(6) = 0
        DATA_1.inputLin(7) = 0

        ' The loop runs up to index 43, so inputLin must have at least 44 elements or the
        ' assignment fails.
        For i = 8 To 43
            DATA_1.inputLin(i) = 0
        Next

        DATA_1.inputString = VALNOTRA1750_MODEL
        DATA_1.tag_number = "Channel 1"
        DATA_1.unitsString = "PV"

        ' Default 4 to 20 input and output ranges in both channels, matching the mA selection
        ' given by inputInt(3) = 4.
        DATA_1.inputValue(0) = 4
        DATA_1.inputValue(1) = 20

        DATA_1.inputValue(2) = 4
        DATA_1.inputValue(3) = 20

        DATA_1.inputInt(0) = 0
        DATA_1.inputInt(1) = 1
        DATA_1.inputInt(2) = 3

        DATA_1.inputInt(3) = 4
        DATA_1.outAnaValue(0) = 4
        DATA_1.outAnaValue(1) = 20

        DATA_1.outAnaValue(2) = 0
        DATA_1.outAnaValue(3) = 0

        DATA_1.outAnaValue(4) = 4
        DATA_1.outAnaValue(5) = 20
        ' Default load compensation of 100000; ValueLoadComCH1 must allow this value or
        ' ConfigToEditor throws when it copies it.
        DATA_1.outAnaValue(6) = 100000

        DATA_1.outAnaValue(7) = 0

        DATA_1.outAnaInt(0) = 0
        DATA_1.outAnaInt(1) = 0
        DATA_1.outAnaInt(2) = 1 'minimum
        DATA_1.outAnaInt(3) = 0 'conventional current
        DATA_1.outAnaInt(4) = 0
        DATA_1.outAnaInt(5) = 0
        DATA_1.outAnaInt(6) = 0
        DATA_1.outAnaInt(7) = 0

        For i = 0 To 7
            DATA_1.outTripValue(i) = 0
        Next

        For i = 0 To 7
            DATA_1.outTripInt(i) = 0
        Next


        For i = 0 To 7
            DATA_1.mathValue(i) = 0
        Next

        For i = 0 To 7
            DATA_1.expansionValue(i) = 0
        Next

        For i = 0 To 7
            DATA_1.expantionInt(i) = 0
        Next

        DATA_1.expantionInt(1) = 0

        ' Only DATA_1 has commsInt(7) cleared; DATA_2's commsInt is left unchanged.
        DATA_1.commsInt(7) = 0

        'ChName configuration
        DATA_2.inputLin(0) = -55
        DATA_2.inputLin(1) = -55

        DATA_2.inputLin(2) = 0
        DATA_2.inputLin(3) = 0

        DATA_2.inputLin(4) = 55
        DATA_2.inputLin(5) = 55

        DATA_2.inputLin(6) = 0
        DATA_2.inputLin(7) = 0

        For i = 8 To 43
            DATA_2.inputLin(i) = 0
        Next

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

        DATA_2.outAnaValue(2) = 0
        DATA_2.outAnaValue(3) = 0

        DATA_2.outAnaValue(4) = 4
        DATA_2.outAnaValue(5) = 20
        DATA_2.outAnaValue(6) = 100000

        DATA_2.outAnaValue(7) = 0

        DATA_2.outAnaInt(0) = 0
        ' This 1 is what makes ConfigToEditor select dual channel; DATA_1.outAnaInt(1) is not read
        ' by the mode check.
        DATA_2.outAnaInt(1) = 1 'slave
        DATA_2.outAnaInt(2) = 1
        DATA_2.outAnaInt(3) = 0
        DATA_2.outAnaInt(4) = 0
        DATA_2.outAnaInt(5) = 0
        DATA_2.outAnaInt(6) = 0
        DATA_2.outAnaInt(7) = 0

        For i = 0 To 7
            DATA_2.outTripValue(i) = 0
        Next

        For i = 0 To 7
            DATA_2.outTripInt(i) = 0
        Next


        For i = 0 To 7
            DATA_2.mathValue(i) = 0
        Next

        For i = 0 To 7
            DATA_2.expansionValue(i) = 0
        Next

        For i = 0 To 7
            DATA_2.expantionInt(i) = 0
        Next

        ' Must be cleared before the calls below, since ConfigToEditor does nothing while loading
        ' is True; as a result, Load's own loading flag is already False when this returns.
        loading = False

        ' Channel 1 first, then channel 2; each call also repeats the shared resolution and
        ' splitter/dual update.
        ConfigToEditor(1)
        ConfigToEditor(2)


    End Sub


End Class
