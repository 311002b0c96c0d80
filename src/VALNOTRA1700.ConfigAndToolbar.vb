' Drives the configuration editor form for one device: it sets up the controls on load, fills the
' shared record VALNOTRA1700_CONFIG with a factory set, and copies that record into the controls.
' VALNOTRA1700_CONFIG is the hub. A device read, a loaded settings file and the factory set each
' fill it, then call ConfigToEditor to redraw the form, and Write sends the record as it stands.
' The shared flag loading is held True while controls are set in bulk. Device and file work runs
' with Timer1 paused, and ToolStripWarning is shown after a file load until a successful Read or
' Write clears it. The record buttons start and stop timed readings through Timerscan.
Imports System.IO
Imports System.Management
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class VALNOTRA1700
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the form's starting state in order: tooltips, toolbar buttons, provisional list
    ''' choices and hidden output fields. It then calls DefaultToEditor, which replaces the choices
    ''' that depend on the config with the factory set. loading is held True throughout, and it ends
    ''' False.
    ''' </summary>
    Private Sub VALNOTRA1700_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        'set timer
        Timer5.Interval = 200
        Timer5.Enabled = True


        ' Held True until the end of Load so the bulk control changes below are marked as loading.
        loading = True
        Timer5.Enabled = True

        Me.Text = VALNOTRA1700_MODEL & " " & VALNOTRA1700_TITLE

        Dim myTip As ToolTip = New ToolTip()

        ' set help or not - as defined in device file 
        If (Globals.HELP_ON) Then ToolStripButtonHelp.Visible = True Else ToolStripButtonHelp.Visible = False
        If (Not CALIBRATION_ON) Then Calibration.Visible = False Else Calibration.Visible = True
        PanelCal.Visible = False


        ' ShowAlways lets these tips appear even when the form is not the active window.
        myTip.ShowAlways = True
        myTip.SetToolTip(Me.ComboBoxInputType, " Select input type  ")
        myTip.SetToolTip(Me.ComboBoxRtdSelect, " Select rtd sensor type  ")
        myTip.SetToolTip(Me.ComboBoxTcSelect, " Select thermocouple sensor type  ")
        myTip.SetToolTip(Me.CheckBoxProcessType, " Select process signal  ")
        myTip.SetToolTip(Me.ComboBoxSample, " Select input update period in mS ")
        myTip.SetToolTip(Me.ComboBoxInputUnits, " Select temperature units")
        myTip.SetToolTip(Me.TextBoxTemperatureLow, "Low range temperature")
        myTip.SetToolTip(Me.TextBoxTemperatureHigh, "High range temperature ")
        myTip.SetToolTip(Me.LabelProcessUnits, "Enter up to four characters to represent PV units ( example Kg), NOTE the units set here are not stored to unit")
        myTip.SetToolTip(Me.NumericUpDownLowSignal, "Set low range signal level - example 4.000mA for a (4 to 20) mA range")
        myTip.SetToolTip(Me.NumUpDownHighSignal, "Set high range signal level - example 20.000mA for a (4 to 20) mA range")
        myTip.SetToolTip(Me.TextBoxTag, "Enter tag Number (up to 20 characters)")
        myTip.SetToolTip(Me.NumUpDownLowProcess, "Set process value at low signal input example set 0 for a process range (0 to 100)")
        myTip.SetToolTip(Me.NumUpDownHighProcess, "Set process value at high signal input example set 100.0 for a process range (0 to 100)")
        myTip.SetToolTip(Me.ComboBoxAnaOutType, "Select the require analogue output type and range, use user ranges for custom output scales example (1 to 5) Volts")
        myTip.SetToolTip(Me.NumUpDownLowSignalOut, "Available in user ranges only - set the low scale signal output - example 1.0 for a (1 to 5) V signal output range")
        myTip.SetToolTip(Me.NumUpDownHighSignalOut, "Available in user ranges only - set the low scale signal output - example 1.0 for a (1 to 5) V signal output range")
        myTip.SetToolTip(Me.NumUpDownProcessOutLow, "Set the low scale level in process or temperature units for the required analogue retransmission signal ")
        myTip.SetToolTip(Me.NumUpDownProcessOutHigh, "Set the high scale level in process or temperature units for the required analogue retransmission signal ")
        myTip.SetToolTip(Me.NumUpDownDampRise, "Select the required damping in seconds for a rising output signal - range (0 to 250) seconds")
        myTip.SetToolTip(Me.NumUpDownDampFall, "Select the required damping in seconds for a falling output signal - range (0 to 250) seconds")
        myTip.SetToolTip(Me.CheckBoxOptComp, "Select load compensation for voltage outputs - this function compensates for the loading of the voltage output by external load")
        myTip.SetToolTip(Me.NumUpDownOutputLoad, "Enter the voltage output external load in KOhms - range (10 to 1000) KOhms")
        myTip.SetToolTip(Me.ComboBoxOutErrorSignal, "Select the required output signal in error mode Example sensor burnout - user options allows for user set levels")
        myTip.SetToolTip(Me.NumUpDownErrorSignal, "Set user error  level")
        myTip.SetToolTip(Me.ComboBoxButtons, "Select the required function for input panel push buttons")
        myTip.SetToolTip(Me.ComboBoxTripAction1, "Set Relay 1 setpoint in process or temperature units")
        myTip.SetToolTip(Me.ComboBoxTripAction2, "Set Relay 2 setpoint in process or temperature units")
        myTip.SetToolTip(Me.NumUpDownDeadBand1, "Set Relay 1 dead band in process or temperature units Range (0.0 to 50)")
        myTip.SetToolTip(Me.NumUpDownDeadBand2, "Set Relay 2 dead band in process or temperature units Range (0.0 to 50)")
        myTip.SetToolTip(Me.NumUpDownDelayOn1, "Set Relay 1 on delay in seconds - Range (0 to 250)")
        myTip.SetToolTip(Me.NumUpDownDelayOn2, "Set Relay 2 on delay in seconds - Range (0 to 250)")
        myTip.SetToolTip(Me.NumUpDownDelayOff1, "Set Relay 1 off delay in seconds - Range (0 to 250)")
        myTip.SetToolTip(Me.NumUpDownDelayOff2, "Set Relay 2 off delay in seconds - Range (0 to 250)")
        myTip.SetToolTip(Me.NumUpDownScanRate, "Select or enter desired record update period in minutes")
        myTip.SetToolTip(Me.ButtonScreen, "Start recording - Begin recording data.")
        myTip.SetToolTip(Me.ButtonHalt, "Stop recording - Stop recording data.")

        ' Scan rate is in minutes. ButtonScreen_Click multiplies it by 60000 to get the Timerscan
        ' interval in ms.
        NumUpDownScanRate.Value = 1

        ' Read and Write start disabled but visible.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True

        ToolStripButtonScan.Visible = False 'not used for this option

        ToolStripButtonReadProcess.Enabled = False
        ToolStripButtonReadProcess.Visible = False

        ' These first selections are provisional. The input type, RTD entry, sample choice and
        ' units are set again from the factory set when DefaultToEditor runs ConfigToEditor.
        ComboBoxInputType.SelectedIndex = 0
        CheckBoxProcessType.SelectedIndex = 0 'set process type to mV
        ComboBoxRtdSelect.SelectedIndex = 0
        ComboBoxTcSelect.SelectedIndex = 0
        ComboBoxSample.SelectedIndex = 0
        ComboBoxInputUnits.SelectedIndex = 0

        LabelProcessUnits1.Text = " "
        LabelProcessUnits.Text = " "
        ' °C matches the factory units value 0.
        LabelProcessUnits2.Text = "°C"
        LabelProcessUnits3.Text = "°C"


        ' set inputs to rtd
        ComboBoxInputType.SelectedIndex = 1 'set rtd
        ComboBoxRtdSelect.Visible = True
        ComboBoxTcSelect.Visible = False
        CheckBoxProcessType.Visible = False

        ' The process scaling panel is only for process inputs. ConfigToEditor shows it for codes
        ' 30 and above.
        PanelProcessScale.Visible = False ' invisible for rtd and tc options



        ComboBoxAnaOutType.SelectedIndex = 0 'set range dutput type too
        ComboBoxOutErrorSignal.SelectedIndex = 0 'set error output too

        ComboBoxTripAction1.SelectedIndex = 0 'set rtd too
        ComboBoxTripAction2.SelectedIndex = 0 'set rtd too

        ComboBoxButtons.SelectedIndex = 0 ' unlocked and trim disabled


        ' Load compensation and load entry apply only to voltage outputs, so they start hidden for
        ' the factory mA output.
        Me.CheckBoxOptComp.Visible = False
        Me.NumUpDownOutputLoad.Visible = False
        Me.LabelLoadUnits.Visible = False


        ' The user signal-out range fields are hidden here. ConfigToEditor shows them only for
        ' output types 2 and 4.
        Me.LabelAnalogueRangeTo.Visible = False
        Me.LabelOutputUnit1.Visible = False

        Me.NumUpDownLowSignalOut.Visible = False
        Me.NumUpDownHighSignalOut.Visible = False

        ' Timer1 drives screen updates. The Read and file-load handlers stop it while they work.
        Timer1.Enabled = True 'start updates to screen

        ' The recording panel and its START/STOP buttons stay hidden until
        ' ToolStripButtonScan_Click shows them.
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False

        ButtonScreen.BackColor = Color.LightGray
        NumUpDownScanRate.Value = 1

        ToolStripButtonScan.Visible = False 'not used for this device


        ' Fills VALNOTRA1700_CONFIG with factory values and redraws the editor from it. It returns
        ' with loading already False.
        Call DefaultToEditor()


        ToolStripWarning.Visible = False

        loading = False

    End Sub

    ''' <summary>
    ''' Copies every editor-facing field of VALNOTRA1700_CONFIG into the form and sets which
    ''' controls are visible. range_code chooses the input branch: 0 to 19 is a thermocouple with
    ''' list index equal to the code; 20 to 29 is an RTD with index code minus 20; anything else is
    ''' a process input with index code minus 30. For example, code 23 selects RTD entry 3, and code
    ''' 32 selects process entry 2. The remaining fields are then set, and the user is asked about
    ''' any stored output trim.
    ''' </summary>
    Sub ConfigToEditor()

        ' A call made while loading is True does nothing. Callers such as DefaultToEditor must
        ' therefore clear the flag before calling in.
        If Not loading Then
            loading = True


            ' limit_values runs here with the flag briefly down. It runs again once the input type
            ' and button function are shown.
            loading = False
            Call limit_values()
            loading = True


            ' set type first ///

            input_type = VALNOTRA1700_CONFIG.range_code


            ' Any code up to 19, including a negative one, takes the thermocouple branch.
            ' ComboBox.SelectedIndex accepts -1 for no selection and throws
            ' ArgumentOutOfRangeException for other values outside the list.
            If (input_type <= 19) Then
                ComboBoxInputType.SelectedIndex = 0
                ComboBoxTcSelect.SelectedIndex = input_type 'set TC type
                PanelProcessScale.Visible = False

                ComboBoxInputUnits.Visible = True
                ComboBoxTcSelect.Visible = True

                ComboBoxRtdSelect.Visible = False
                CheckBoxProcessType.Visible = False


                PanelInputProcessrange.Visible = True

                ' Units 0 shows °C and 1 shows °F. Any other value, for example 2 or 7, shows K.
                If (VALNOTRA1700_CONFIG.units = 0) Then
                    my_process_Units = "°C"
                ElseIf (VALNOTRA1700_CONFIG.units = 1) Then
                    my_process_Units = "°F"
                Else
                    my_process_Units = "K"
                End If

                LabeAnalogueErrorSignal.Visible = True
                ComboBoxOutErrorSignal.Visible = True
                NumUpDownErrorSignal.Visible = True
                LabelOutputUnits2.Visible = True
            ElseIf (input_type >= 20 And input_type <= 29) Then ' rtd
                ComboBoxInputType.SelectedIndex = 1
                PanelProcessScale.Visible = False

                ComboBoxInputUnits.Visible = True
                ComboBoxRtdSelect.SelectedIndex = input_type - 20
                ComboBoxRtdSelect.Visible = True

                ComboBoxTcSelect.Visible = False
                CheckBoxProcessType.Visible = False
                PanelInputProcessrange.Visible = True
                If (VALNOTRA1700_CONFIG.units = 0) Then
                    my_process_Units = "°C"
                ElseIf (VALNOTRA1700_CONFIG.units = 1) Then
                    my_process_Units = "°F"
                Else
                    my_process_Units = "K"
                End If

                LabeAnalogueErrorSignal.Visible = True
                ComboBoxOutErrorSignal.Visible = True
                NumUpDownErrorSignal.Visible = True

                LabelOutputUnits2.Visible = True

            Else ' process input

                ComboBoxInputType.SelectedIndex = 2
                ' Process codes map onto the process list by subtracting 30. A code such as 40
                ' needs at least eleven entries in that list, or SelectedIndex throws.
                CheckBoxProcessType.SelectedIndex = input_type - 30 ' set

                PanelInputProcessrange.Visible = False

                ComboBoxRtdSelect.Visible = False 'invisible 
                CheckBoxProcessType.Visible = True

                ComboBoxInputUnits.Visible = False
                CheckBoxProcessType.Visible = True

                ComboBoxTcSelect.Visible = False
                ComboBoxRtdSelect.Visible = False


                PanelProcessScale.Visible = True

                ' For code 34 the RTD list also gets index 4. Code 35 takes no further step. The
                ' other codes repeat the process list assignment made above.
                If input_type = 34 Then
                    ComboBoxInputType.SelectedIndex = 2
                    ComboBoxRtdSelect.SelectedIndex = (VALNOTRA1700_CONFIG.range_code - 30)
                ElseIf input_type = 30 Then
                    ComboBoxInputType.SelectedIndex = 2
                    CheckBoxProcessType.SelectedIndex = (VALNOTRA1700_CONFIG.range_code - 30)
                ElseIf input_type = 31 Then
                    ComboBoxInputType.SelectedIndex = 2
                    CheckBoxProcessType.SelectedIndex = (VALNOTRA1700_CONFIG.range_code - 30)
                ElseIf input_type = 32 Then
                    ComboBoxInputType.SelectedIndex = 2
                    CheckBoxProcessType.SelectedIndex = (VALNOTRA1700_CONFIG.range_code - 30)
                ElseIf input_type = 33 Then
                    ComboBoxInputType.SelectedIndex = 2
                    CheckBoxProcessType.SelectedIndex = (VALNOTRA1700_CONFIG.range_code - 30)
                ElseIf input_type = 35 Then
                Else
                    ComboBoxInputType.SelectedIndex = 2
                    CheckBoxProcessType.SelectedIndex = (VALNOTRA1700_CONFIG.range_code - 30)
                End If


                ' not applicable for valid process options
                LabeAnalogueErrorSignal.Visible = False
                ComboBoxOutErrorSignal.Visible = False
                NumUpDownErrorSignal.Visible = False

                LabelOutputUnits2.Visible = False

                ComboBoxButtons.SelectedIndex = (VALNOTRA1700_CONFIG.lock_trim)

            End If


            ' The button function index comes straight from lock_trim for every input type.
            ' Factory value 0 is the unlocked, trim-disabled entry.
            ComboBoxButtons.SelectedIndex = (VALNOTRA1700_CONFIG.lock_trim)
            Call limit_values()


            ' resolution 10 selects sample entry 2 and 4 selects entry 1. Any other value, such as
            ' the factory 1, selects entry 0.
            If VALNOTRA1700_CONFIG.resolution = 10 Then
                ComboBoxSample.SelectedIndex = 2 '8 samples per second
            ElseIf VALNOTRA1700_CONFIG.resolution = 4 Then
                ComboBoxSample.SelectedIndex = 1
            Else
                ComboBoxSample.SelectedIndex = 0
            End If

            TextBoxTag.Text = VALNOTRA1700_CONFIG.device_tag
            ' The temperature range boxes show one decimal, so -200 becomes "-200.0".
            TextBoxTemperatureLow.Text = Format(VALNOTRA1700_CONFIG.display_lo_in, "0.0")
            TextBoxTemperatureHigh.Text = Format(VALNOTRA1700_CONFIG.display_hi_in, "0.0")
            ' The units list index equals the units code. A value of 2 or more needs a third entry
            ' in the list, or SelectedIndex throws.
            ComboBoxInputUnits.SelectedIndex = VALNOTRA1700_CONFIG.units

            ' The same display_lo_in and display_hi_in values feed both the temperature text boxes
            ' and the signal up-downs. Setting NumericUpDown.Value outside the control's Minimum
            ' to Maximum throws ArgumentOutOfRangeException.
            NumericUpDownLowSignal.Value = VALNOTRA1700_CONFIG.display_lo_in
            NumUpDownHighSignal.Value = VALNOTRA1700_CONFIG.display_hi_in

            NumUpDownLowProcess.Value = VALNOTRA1700_CONFIG.display_lo_scale
            NumUpDownHighProcess.Value = VALNOTRA1700_CONFIG.display_hi_scale

            loading = True

            ' output_type 0 and 1 are fixed mA ranges with the user range hidden. Type 2 is mA
            ' with a user range, and 3 is a fixed voltage range with load compensation shown. Any
            ' other value, for example 4 or 9, falls to the voltage user-range branch and selects
            ' list entry 4.
            If VALNOTRA1700_CONFIG.output_type = 0 Then
                CheckBoxOptComp.Visible = False
                NumUpDownOutputLoad.Visible = False
                LabelLoadUnits.Visible = False

                LabelOutputUnit1.Text = "mA"
                LabelOutputUnits2.Text = "mA"

                NumUpDownLowSignalOut.Visible = False
                NumUpDownHighSignalOut.Visible = False
                LabelAnalogueRangeTo.Visible = False
                LabelOutputUnit1.Visible = False


                ComboBoxAnaOutType.SelectedIndex = 0

            ElseIf VALNOTRA1700_CONFIG.output_type = 1 Then
                CheckBoxOptComp.Visible = False
                NumUpDownOutputLoad.Visible = False
                LabelLoadUnits.Visible = False
                LabelOutputUnit1.Text = "mA"
                LabelOutputUnits2.Text = "mA"


                NumUpDownLowSignalOut.Visible = False
                NumUpDownHighSignalOut.Visible = False
                LabelAnalogueRangeTo.Visible = False
                LabelOutputUnit1.Visible = False

                ComboBoxAnaOutType.SelectedIndex = 1

            ElseIf VALNOTRA1700_CONFIG.output_type = 2 Then
                CheckBoxOptComp.Visible = False
                NumUpDownOutputLoad.Visible = False
                LabelLoadUnits.Visible = False

                LabelOutputUnit1.Text = "mA"
                LabelOutputUnits2.Text = "mA"

                NumUpDownLowSignalOut.Visible = True
                NumUpDownHighSignalOut.Visible = True
                LabelAnalogueRangeTo.Visible = True
                LabelOutputUnit1.Visible = True

                ComboBoxAnaOutType.SelectedIndex = 2

            ElseIf VALNOTRA1700_CONFIG.output_type = 3 Then 'volts

                ' Only voltage outputs show load compensation and the external load entry.
                CheckBoxOptComp.Visible = True
                NumUpDownOutputLoad.Visible = True
                LabelLoadUnits.Visible = True

                LabelOutputUnit1.Text = "V"
                LabelOutputUnits2.Text = "V"

                NumUpDownLowSignalOut.Visible = False
                NumUpDownHighSignalOut.Visible = False

                LabelAnalogueRangeTo.Visible = False
                LabelOutputUnit1.Visible = False

                ComboBoxAnaOutType.SelectedIndex = 3

            Else
                CheckBoxOptComp.Visible = True
                NumUpDownOutputLoad.Visible = True
                LabelLoadUnits.Visible = True

                LabelOutputUnit1.Text = "V"
                LabelOutputUnits2.Text = "V"

                NumUpDownLowSignalOut.Visible = True
                NumUpDownHighSignalOut.Visible = True

                LabelAnalogueRangeTo.Visible = True
                LabelOutputUnit1.Visible = True

                ComboBoxAnaOutType.SelectedIndex = 4
            End If

            ' The trim prompt and every control set after this point run with loading False.
            loading = False

            ' Both trims at zero means no trim is applied. Any other value asks the user whether
            ' to clear it. Clearing only changes VALNOTRA1700_CONFIG in memory, and the device keeps
            ' its trim until the next write.
            If (VALNOTRA1700_CONFIG.output_lo_trim = 0 And VALNOTRA1700_CONFIG.output_hi_trim = 0) Then
                ' initialise
                VALNOTRA1700_CONFIG.output_lo_trim = 0
                VALNOTRA1700_CONFIG.output_hi_trim = 0
                LabelUserTrimApplied.Visible = False

            Else
                Dim prompt As String
                prompt = "Button Function - TRIM, Trim applied do you want to clear ? click YES to clear or NO to keep "

                ' A modal Yes/No prompt. Yes zeroes both trims in memory and hides the trim label;
                ' No keeps both values and shows the label.
                If (MsgBox(prompt, vbQuestion + vbYesNo) = vbYes) Then
                    VALNOTRA1700_CONFIG.output_lo_trim = 0
                    VALNOTRA1700_CONFIG.output_hi_trim = 0
                    LabelUserTrimApplied.Visible = False
                Else
                    VALNOTRA1700_CONFIG.output_lo_trim = VALNOTRA1700_CONFIG.output_lo_trim
                    VALNOTRA1700_CONFIG.output_hi_trim = VALNOTRA1700_CONFIG.output_hi_trim
                    LabelUserTrimApplied.Visible = True
                End If
            End If


            ' The user output limits are loaded even when their up-downs are hidden, so a later
            ' change to a user-range output type shows the stored values.
            NumUpDownLowSignalOut.Value = VALNOTRA1700_CONFIG.user_output_lo
            NumUpDownHighSignalOut.Value = VALNOTRA1700_CONFIG.user_output_hi

            NumUpDownProcessOutLow.Value = VALNOTRA1700_CONFIG.output_lo_range
            NumUpDownProcessOutHigh.Value = VALNOTRA1700_CONFIG.output_hi_range

            ' Rise and fall damping load separately into their up-downs. The factory set gives 0
            ' for both.
            NumUpDownDampRise.Value = VALNOTRA1700_CONFIG.Damp_raise
            NumUpDownDampFall.Value = VALNOTRA1700_CONFIG.Damp_lower

            ' The load value goes straight into the up-down, so it must lie inside that control's
            ' limits. The factory value is 10000.
            NumUpDownOutputLoad.Value = VALNOTRA1700_CONFIG.User_voltage_load


            ' up_scale 0 or 1 hides the user fault level. Any other value shows it for
            ' thermocouple and RTD inputs only. For example, up_scale 2 with code 25 shows it, but
            ' with code 31 it stays hidden.
            If VALNOTRA1700_CONFIG.up_scale = 0 Or VALNOTRA1700_CONFIG.up_scale = 1 Then

                NumUpDownErrorSignal.Visible = False
                LabelOutputUnits2.Visible = False

            Else
                If input_type >= 30 Then
                    NumUpDownErrorSignal.Visible = False
                    LabelOutputUnits2.Visible = False
                Else
                    NumUpDownErrorSignal.Visible = True
                    LabelOutputUnits2.Visible = True
                End If
            End If

            ' The error-signal list index equals up_scale, and the fault level up-down takes
            ' user_set_fault_signal, which is 21.5 in the factory set.
            ComboBoxOutErrorSignal.SelectedIndex = VALNOTRA1700_CONFIG.up_scale
            NumUpDownErrorSignal.Value = VALNOTRA1700_CONFIG.user_set_fault_signal

            ' Trip actions map directly to list indices. Setpoints, dead bands and on/off delays
            ' load into up-downs, so each must be within its control's limits.
            ComboBoxTripAction1.SelectedIndex = VALNOTRA1700_CONFIG.trip_1_action
            ComboBoxTripAction2.SelectedIndex = VALNOTRA1700_CONFIG.trip_2_action

            NumUpDownSetpoint1.Value = VALNOTRA1700_CONFIG.trip1_setpoint
            NumUpDownDeadBand1.Value = VALNOTRA1700_CONFIG.trip1_Hyst

            NumUpDownSetpoint2.Value = VALNOTRA1700_CONFIG.trip2_setpoint
            NumUpDownDeadBand2.Value = VALNOTRA1700_CONFIG.trip2_Hyst

            NumUpDownDelayOn1.Value = VALNOTRA1700_CONFIG.trip_1_on_delay
            NumUpDownDelayOff1.Value = VALNOTRA1700_CONFIG.trip_1_off_delay

            NumUpDownDelayOn2.Value = VALNOTRA1700_CONFIG.trip_2_on_delay
            NumUpDownDelayOff2.Value = VALNOTRA1700_CONFIG.trip_2_off_delay


            ' All four unit labels take my_process_Units. Only the thermocouple and RTD branches
            ' assign it, so for a process input they keep its existing value.
            LabelProcessUnits1.Text = my_process_Units
            LabelProcessUnits.Text = my_process_Units

            LabelProcessUnits2.Text = my_process_Units
            LabelProcessUnits3.Text = my_process_Units

            loading = False

        End If
    End Sub

    ''' <summary>
    ''' Fills VALNOTRA1700_CONFIG with the factory set: the first RTD entry (code 20) with a -200 to 850
    ''' range, output type 0, zero delays, damping and trims, 0.1 dead band, and setpoints of 50. It
    ''' then shows this set in the editor.
    ''' </summary>
    Private Sub DefaultToEditor()
        loading = True ' block any updates of values until all set
        VALNOTRA1700_CONFIG.trip_1_on_delay = 0
        VALNOTRA1700_CONFIG.range_code = 20 ' rtd input
        VALNOTRA1700_CONFIG.units = 0 ' temp units
        VALNOTRA1700_CONFIG.trip_1_off_delay = 0
        VALNOTRA1700_CONFIG.lock_trim = 0
        VALNOTRA1700_CONFIG.up_scale = 0
        VALNOTRA1700_CONFIG.output_type = 0
        VALNOTRA1700_CONFIG.trip_1_action = 0
        VALNOTRA1700_CONFIG.trip_2_action = 0
        VALNOTRA1700_CONFIG.trip_2_on_delay = 0
        VALNOTRA1700_CONFIG.trip_2_off_delay = 0
        ' Resolution 1 is neither 10 nor 4, so ConfigToEditor selects sample entry 0.
        VALNOTRA1700_CONFIG.resolution = 1
        VALNOTRA1700_CONFIG.trip_2_action = 0
        VALNOTRA1700_CONFIG.display_lo_in = -200
        VALNOTRA1700_CONFIG.display_hi_in = 850
        VALNOTRA1700_CONFIG.display_lo_scale = -200
        VALNOTRA1700_CONFIG.display_hi_scale = 850
        VALNOTRA1700_CONFIG.output_lo_range = 0
        VALNOTRA1700_CONFIG.output_hi_range = 100

        VALNOTRA1700_CONFIG.output_lo_trim = 0
        VALNOTRA1700_CONFIG.output_hi_trim = 0

        VALNOTRA1700_CONFIG.trip1_setpoint = 50
        VALNOTRA1700_CONFIG.trip2_setpoint = 50

        VALNOTRA1700_CONFIG.trip1_Hyst = 0.1D
        VALNOTRA1700_CONFIG.trip2_Hyst = 0.1D


        VALNOTRA1700_CONFIG.Damp_raise = 0 ' damping
        VALNOTRA1700_CONFIG.Damp_lower = 0 ' damping
        ' This load value goes to NumUpDownOutputLoad, which is only visible for voltage outputs.
        VALNOTRA1700_CONFIG.User_voltage_load = 10000
        VALNOTRA1700_CONFIG.user_output_lo = 4
        VALNOTRA1700_CONFIG.user_output_hi = 20

        ' The user fault level is only shown when up_scale is 2 or more, but it is set here so the
        ' field is never left empty.
        VALNOTRA1700_CONFIG.user_set_fault_signal = 21.5D

        ' A single-space tag.
        VALNOTRA1700_CONFIG.device_tag = " "

        ' Must be False before the call below, because ConfigToEditor skips its whole body while
        ' loading is True.
        loading = False 'allow updates of values


        ConfigToEditor()

    End Sub


    ''' <summary>
    ''' Shows two entries of PROCESS_1.processValue, index 1 and index 4, each with three decimals.
    ''' </summary>
    Private Sub ProcessToEditor()
        elec_value.Text = Format(PROCESS_1.processValue(1), "0.000") ' mV (voltage)
        OutputSignal.Text = Format(Globals.PROCESS_1.processValue(4), "0.000") ' mA
    End Sub

    ''' <summary>
    ''' Reads the configuration from the device into VALNOTRA1700_CONFIG and then redraws the editor from
    ''' it.
    ''' </summary>
    Private Sub ToolStripButtonRead_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonRead.Click

        ' The FT_ERRORS result decides between redrawing the editor and stopping with a message.
        Dim ft_status As FT_ERRORS 'error code

        Me.Cursor = Cursors.WaitCursor
        ' Moving focus to the tag box commits any field still being edited before the read
        ' replaces the record.
        TextBoxTag.Focus()

        ' Timer1 is stopped for the device exchange. It is started again on both the failure path
        ' and the success path.
        Timer1.Enabled = False
        ft_status = Command_READ_VALNOTRA1700_CONFIG(dserial, VALNOTRA1700_CONFIG)
        ' On failure the editor is not redrawn and the warning state is left as it was.
        If (ft_status <> FT_ERRORS.FT_OK) Then
            MsgBox("Upload did not work, check device is connected")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The redraw may stop on the trim prompt if the device reports a non-zero trim.
        Call ConfigToEditor()
        Timer1.Enabled = True ' allow screen updates
        Me.Cursor = Cursors.Default

        ' The editor now matches the device, so the warning from a file load is cleared.
        ToolStripWarning.Visible = False 'clear flash warning
    End Sub

    ''' <summary>
    ''' Sends VALNOTRA1700_CONFIG as it stands. Only values already copied from the controls into
    ''' VALNOTRA1700_CONFIG reach the device.
    ''' </summary>
    Private Sub ToolStripButtonWrite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonWrite.Click
        Dim dialog_result As Integer
        Dim ft_status As FT_ERRORS 'error code

        Me.Cursor = Cursors.WaitCursor
        ' Moving focus commits any half-typed field before VALNOTRA1700_CONFIG is sent.
        TextBoxTag.Focus()

        ' The record goes to the device through dserial. A failed send leaves ToolStripWarning as
        ' it was.
        ft_status = Command_WRITE_VALNOTRA1700_CONFIG(dserial, VALNOTRA1700_CONFIG)

        Me.Cursor = Cursors.Default
        If (ft_status <> FT_ERRORS.FT_OK) Then
            MsgBox("Download did not work, check device is connected")
            Exit Sub
        End If
        ' Only a successful send clears the warning.
        ToolStripWarning.Visible = False 'clear flash warning
        dialog_result = MessageBox.Show("Configuration Successfully Sent To Device")

    End Sub

    ''' <summary>
    ''' Handles the process-read button, which Load leaves hidden and disabled. A successful read
    ''' shows the input, process value, output and cold junction values. It also puts the same text
    ''' into Data_1 to Data_4 and clears Data_5 to Data_8.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonReadProcess.Click
        Dim ft_status As FT_ERRORS 'error code

        Me.Cursor = Cursors.WaitCursor
        ft_status = Command_READ_VALNOTRA1700_PROCESS(dserial, VALNOTRA1700_PROCESS)

        ' On failure no field or Data value changes. Only the cursor is restored.
        If (ft_status = FT_ERRORS.FT_OK) Then
            elec_value.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")   'mV
            Data_1 = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")

            ' List entries 0 and 1, thermocouple and RTD, show the process value with one decimal.
            ' Process inputs show three decimals.
            If ComboBoxInputType.SelectedIndex <= 1 Then 'rtd/tc
                Process.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")
                Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.0")
            Else ' process
                Process.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
                Data_2 = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
            End If

            ' Output types 0 to 2 show ma_out with three decimals. Higher types show half of
            ' ma_out with one decimal, so a ma_out of 10 displays as "5.0".
            If VALNOTRA1700_CONFIG.output_type <= 2 Then ' mA output ranges
                OutputSignal.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
                Data_3 = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
            Else
                OutputSignal.Text = Format(VALNOTRA1700_PROCESS.ma_out / 2, "###0.0")
                Data_3 = Format(VALNOTRA1700_PROCESS.ma_out / 2, "###0.0")
            End If


            Cold_Junction.Text = Format(VALNOTRA1700_PROCESS.cj_temp, "###0.000")
            Data_4 = Format(VALNOTRA1700_PROCESS.cj_temp, "###0.000")

            ' Only four data slots are used by this device; the other four are blanked.
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""

        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Loads a settings file into VALNOTRA1700_CONFIG and shows it. Screen updates are stopped while the
    ''' file is read.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonWorkingLoad.Click
        ' Timer1 is paused while the settings file is read and the editor redrawn.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' open config
        Call get_VALNOTRA1700_xml(True, VALNOTRA1700_MODEL)

        ' The redraw can raise the trim prompt if the loaded file holds a non-zero trim.
        Call ConfigToEditor()
        Me.Cursor = Cursors.Default

        ' The loaded settings have not been sent to the device. The warning stays up until a
        ' successful Read or Write clears it.
        ToolStripWarning.Visible = True ' set warning not saved
        Timer1.Enabled = True

        ToolStripWarning.Visible = True ' set warning not saved


    End Sub

    ''' <summary>
    ''' Saves the current VALNOTRA1700_CONFIG to an XML settings file for this model.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonWorkingSave.Click


        ToolStripButtonWorkingLoad.ForeColor = System.Drawing.Color.Red
        ' Moving focus commits a field still being edited before the record is saved.
        TextBoxTag.Focus()
        ' save config
        Call Save_VALNOTRA1700_Xml(True, VALNOTRA1700_MODEL)
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Opens the recording panel with START showing and STOP hidden. Load hides this toolbar
    ''' button.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonScan.Click


        Me.Refresh()
        PanelMonitor.Visible = True

        ButtonHalt.Visible = False
        ButtonScreen.Visible = True

        ButtonScreen.BackColor = Color.LightGray
        LabelMonitor.Visible = True
        LabelMonitor.Text = "RECORD"
        LabelMonitor.ForeColor = Color.Black

    End Sub



    ''' <summary>
    ''' Record START and STOP, as on VALNOTRA1610: START numbers the rows from zero and runs start_scan
    ''' (header row, first reading, Timerscan at the rate chosen in minutes); STOP ends the timed
    ''' readings.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonScreen.Click
        EventCount = 0
        LabelMonitor.Text = "RECORDING"
        LabelMonitor.ForeColor = Color.Red
        ' Scan rate is in minutes. For example, 1 gives 60000 ms and 1.5 gives 90000 ms.
        Timerscan.Interval = NumUpDownScanRate.Value * 60000
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ' START is hidden and STOP shown, so only one of the two is ever clickable while
        ' recording.
        ButtonHalt.Focus()
    End Sub

    ''' <summary>
    ''' Stops the timed readings and hides the panel with both buttons. A new recording can only
    ''' start after ToolStripButtonScan_Click shows START again.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonHalt.Click
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        Timerscan.Enabled = False
        LabelMonitor.ForeColor = Color.Black
    End Sub

    ''' <summary>The factory set into the editor and on to the device, as VALNOTRA160's FACTORY RESET does.</summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonFactoryReset.Click
        DefaultToEditor()
        ' The Write handler uses neither argument, so the factory set is sent straight away. The
        ' send reports success or failure just as a toolbar Write does.
        ToolStripButtonWrite_Click(1, Nothing)
    End Sub

    ''' <summary>
    ''' Shows a fixed help message. Load makes this button visible only when Globals.HELP_ON is set.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonHelp.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub
End Class
