' Copies one channel's stored configuration from the shared Globals records into this editor
' form's controls. ConfigToEditor does nothing while Globals.loading is True. Otherwise it looks
' up both channels' process ranges, then for channel 1 or 2 fills the tag, unit buttons, preset,
' damping, segments and output source. From the chosen source it derives the allowed range of the
' two process-output controls, clamps the record's stored output values into it, writes the
' clamped values back to the record and shows them. It ends by redrawing that channel's grid.
Partial Public Class VALNOTRA1750_M
    Inherits System.Windows.Forms.Form

    'How to put a data from record to window messages 
    Public Sub ConfigToEditor(ByVal channel As Byte)

        ' The warning strip is shown on every call, even when the loading guard below skips all
        ' the remaining work or the channel is neither 1 nor 2.
        ToolStripWarning.Visible = True

        ' Scratch value used only by source mode 4 to hold a bound before it is adjusted and
        ' assigned.
        Dim dmm As Decimal

        ' The method sets Globals.loading to True while it fills controls, so a nested call to
        ' ConfigToEditor made during that time returns at this check without changing anything.
        If Globals.loading = False Then

            ' The resolution box always takes channel 1's record, whichever channel is asked for.
            CboResolution.SelectedIndex = Globals.DATA_1.expantionInt(1)

            ' Each channel's low and high process range comes from its own pair of tables, indexed
            ' by that record's inputInt(2), the value also shown in its Segments control. Both
            ' channels' ranges are read here because several output sources combine the two
            ' inputs.
            ProcessLowRange1 = Globals.VALNOTRA1750_min_process_1(Globals.DATA_1.inputInt(2))
            ProcessHighRange1 = Globals.VALNOTRA1750_max_process_1(Globals.DATA_1.inputInt(2))
            ProcessLowRange2 = Globals.VALNOTRA1750_min_process_2(Globals.DATA_2.inputInt(2))
            ProcessHighRange2 = Globals.VALNOTRA1750_max_process_2(Globals.DATA_2.inputInt(2))

            If channel = 1 Then

                txtTagNumber1.Text = Globals.DATA_1.tag_number

                ' The flag is raised before any channel control is changed and lowered only after
                ' the output bounds and stored values have been settled.
                Globals.loading = True

                ' Only the value 4 selects milliamps; every other value falls to volts, and the
                ' damping caption follows the chosen unit.
                If Globals.DATA_1.inputInt(3) = 4 Then
                    RadButtIn1mA.Checked = True
                    RadButtIn1Volts.Checked = False
                    input_units1 = "mA"
                    lblCh1DampingDescription.Text = "Damping Seconds/mA"
                Else
                    RadButtIn1mA.Checked = False
                    RadButtIn1Volts.Checked = True
                    input_units1 = "Volts"
                    lblCh1DampingDescription.Text = "Damping Seconds/Volt"
                End If

                ' Zero leaves the input preset unchecked; any non-zero value checks it.
                If Globals.DATA_1.outAnaInt(3) = 0 Then
                    SetInPresetCh1.Checked = False
                Else
                    SetInPresetCh1.Checked = True
                End If

                PresetInCh1.Value = Globals.DATA_1.mathValue(0)

                ' Zero means a current output and hides load compensation; any other value selects
                ' a voltage output and shows the load compensation field.
                If Globals.DATA_1.outAnaInt(0) = 0 Then
                    RadButtOut1mA.Checked = True
                    RadButtOut1Volts.Checked = False
                    lblLoadCompCH1.Visible = False
                    ValueLoadComCH1.Visible = False
                Else
                    RadButtOut1mA.Checked = False
                    RadButtOut1Volts.Checked = True
                    lblLoadCompCH1.Visible = True
                    ValueLoadComCH1.Visible = True
                End If

                DampingRise1.Value = Globals.DATA_1.outAnaInt(4)
                DampingFall1.Value = Globals.DATA_1.outAnaInt(5)

                ' The record's unit text is shown on both the input and the output side of the
                ' channel.
                Segments1.Value = Globals.DATA_1.inputInt(2)
                txtIn1ProcessUnits.Text = Globals.DATA_1.unitsString
                lblOut1ProcessUnits.Text = Globals.DATA_1.unitsString
                cboOut1Source.SelectedIndex = Globals.DATA_1.outAnaInt(1)

                ' Source indexes 0 to 11 show the process-output range controls. Index 12 and
                ' above hides them, and the chain below matches no branch, so their bounds stay as
                ' they were.
                If Globals.DATA_1.outAnaInt(1) < 12 Then
                    lblOut1ProcessUnits.Visible = True
                    lblprocessoutUnitsCH1.Visible = True
                    lblprocessoutToCh1.Visible = True
                    ProcessOut1low.Visible = True
                    ProcessOut1high.Visible = True
                    UpDownOut1High.Visible = True
                    Label17.Visible = True
                Else
                    lblOut1ProcessUnits.Visible = False
                    lblprocessoutUnitsCH1.Visible = False
                    lblprocessoutToCh1.Visible = False
                    ProcessOut1low.Visible = False
                    ProcessOut1high.Visible = False
                    UpDownOut1High.Visible = False
                    Label17.Visible = False
                End If

                ' Each source index sets identical bounds on the low and high output controls.
                ' Modes 0 and 1 copy channel 1's or channel 2's input range unchanged.
                If Globals.DATA_1.outAnaInt(1) = 0 Then
                    ProcessOut1low.Minimum = ProcessLowRange1
                    ProcessOut1low.Maximum = ProcessHighRange1

                    ProcessOut1high.Minimum = ProcessLowRange1
                    ProcessOut1high.Maximum = ProcessHighRange1
                ElseIf Globals.DATA_1.outAnaInt(1) = 1 Then
                    ProcessOut1low.Minimum = ProcessLowRange2
                    ProcessOut1low.Maximum = ProcessHighRange2

                    ProcessOut1high.Minimum = ProcessLowRange2
                    ProcessOut1high.Maximum = ProcessHighRange2
                ElseIf Globals.DATA_1.outAnaInt(1) = 2 Then
                    ' Sum: with channel 1 at 0..100 and channel 2 at 4..20 the bounds become
                    ' 4..120.
                    ProcessOut1low.Minimum = ProcessLowRange1 + ProcessLowRange2
                    ProcessOut1low.Maximum = ProcessHighRange1 + ProcessHighRange2

                    ProcessOut1high.Minimum = ProcessLowRange1 + ProcessLowRange2
                    ProcessOut1high.Maximum = ProcessHighRange1 + ProcessHighRange2
                ElseIf Globals.DATA_1.outAnaInt(1) = 3 Then
                    ' Difference: the smallest result pairs channel 1's low with channel 2's high.
                    ' With 0..100 and 4..20 this gives -20..96.
                    ProcessOut1low.Minimum = ProcessLowRange1 - ProcessHighRange2
                    ProcessOut1low.Maximum = ProcessHighRange1 - ProcessLowRange2

                    ProcessOut1high.Minimum = ProcessLowRange1 - ProcessHighRange2
                    ProcessOut1high.Maximum = ProcessHighRange1 - ProcessLowRange2
                ElseIf Globals.DATA_1.outAnaInt(1) = 4 Then
                    ' Mode 4 raises a negative lower bound to zero. With 0..100 and 4..20, 0 - 20
                    ' = -20 becomes 0.
                    dmm = ProcessLowRange1 - ProcessHighRange2

                    If dmm < 0.0 Then
                        dmm = 0
                    End If

                    ProcessOut1low.Minimum = dmm
                    ProcessOut1high.Minimum = dmm

                    ' A negative upper bound is replaced by its magnitude. With channel 1 at 0..10
                    ' and channel 2 at 50..60, 10 - 50 = -40 becomes 40.
                    dmm = ProcessHighRange1 - ProcessLowRange2

                    If dmm < 0.0 Then
                        dmm = dmm * -1.0
                    End If

                    ProcessOut1low.Maximum = dmm
                    ProcessOut1high.Maximum = dmm
                ElseIf Globals.DATA_1.outAnaInt(1) = 5 Then

                    ' Whichever test is used, the lower bound is the smaller of the two lows and
                    ' the upper bound the larger of the two highs, so modes 5 and 6 cover both
                    ' inputs' full span.
                    If ProcessLowRange1 > ProcessLowRange2 Then
                        ProcessOut1low.Minimum = ProcessLowRange2
                        ProcessOut1high.Minimum = ProcessLowRange2
                    Else
                        ProcessOut1low.Minimum = ProcessLowRange1
                        ProcessOut1high.Minimum = ProcessLowRange1
                    End If

                    If ProcessHighRange1 > ProcessHighRange2 Then
                        ProcessOut1low.Maximum = ProcessHighRange1
                        ProcessOut1high.Maximum = ProcessHighRange1
                    Else
                        ProcessOut1low.Maximum = ProcessHighRange2
                        ProcessOut1high.Maximum = ProcessHighRange2
                    End If

                ElseIf Globals.DATA_1.outAnaInt(1) = 6 Then

                    If ProcessLowRange1 < ProcessLowRange2 Then
                        ProcessOut1low.Minimum = ProcessLowRange1
                        ProcessOut1high.Minimum = ProcessLowRange1
                    Else
                        ProcessOut1low.Minimum = ProcessLowRange2
                        ProcessOut1high.Minimum = ProcessLowRange2
                    End If

                    If ProcessHighRange1 > ProcessHighRange2 Then
                        ProcessOut1low.Maximum = ProcessHighRange1
                        ProcessOut1high.Maximum = ProcessHighRange1
                    Else
                        ProcessOut1low.Maximum = ProcessHighRange2
                        ProcessOut1high.Maximum = ProcessHighRange2
                    End If
                ElseIf Globals.DATA_1.outAnaInt(1) = 7 Then
                    ' Product: the four corner products go into Limit and sort_limits is called,
                    ' after which min_maths and max_maths become the bounds. With channel 1 at
                    ' -5..10 and channel 2 at 2..4 the products are -10, -20, 20 and 40.
                    Limit(0) = ProcessLowRange1 * ProcessLowRange2
                    Limit(1) = ProcessLowRange1 * ProcessHighRange2
                    Limit(2) = ProcessHighRange1 * ProcessLowRange2
                    Limit(3) = ProcessHighRange1 * ProcessHighRange2
                    sort_limits()
                    ProcessOut1low.Minimum = min_maths
                    ProcessOut1low.Maximum = max_maths
                    ProcessOut1high.Minimum = min_maths
                    ProcessOut1high.Maximum = max_maths
                ElseIf Globals.DATA_1.outAnaInt(1) = 8 Then
                    ' Mode 8 uses a fixed span of minus to plus ten million instead of deriving
                    ' one from the input ranges.
                    ProcessOut1low.Minimum = -10000000
                    ProcessOut1low.Maximum = 10000000
                    ProcessOut1high.Minimum = -10000000
                    ProcessOut1high.Maximum = 10000000
                ElseIf Globals.DATA_1.outAnaInt(1) = 9 Then
                    ' Squares of channel 1: the corner squares plus two zero entries go into
                    ' Limit. With -3..5 the entries are 9, 0, 0 and 25, so zero is among the
                    ' values handed to sort_limits.
                    Limit(0) = ProcessLowRange1 * ProcessLowRange1
                    Limit(1) = ProcessLowRange1 * 0
                    Limit(2) = ProcessHighRange1 * 0.0
                    Limit(3) = ProcessHighRange1 * ProcessHighRange1
                    sort_limits()
                    ProcessOut1low.Minimum = min_maths
                    ProcessOut1low.Maximum = max_maths
                    ProcessOut1high.Minimum = min_maths
                    ProcessOut1high.Maximum = max_maths
                ElseIf Globals.DATA_1.outAnaInt(1) = 10 Then
                    ' Mode 10 does the same with channel 2's range.
                    Limit(0) = ProcessLowRange2 * ProcessLowRange2
                    Limit(1) = ProcessLowRange2 * 0
                    Limit(2) = ProcessHighRange2 * 0
                    Limit(3) = ProcessHighRange2 * ProcessHighRange2
                    sort_limits()
                    ProcessOut1low.Minimum = min_maths
                    ProcessOut1low.Maximum = max_maths
                    ProcessOut1high.Minimum = min_maths
                    ProcessOut1high.Maximum = max_maths
                ElseIf Globals.DATA_1.outAnaInt(1) = 11 Then
                    ' Average: each bound is the mean of the matching input bounds. With 0..100
                    ' and 4..20 this gives 2..60.
                    ProcessOut1low.Minimum = (ProcessLowRange1 + ProcessLowRange2) / 2
                    ProcessOut1low.Maximum = (ProcessHighRange1 + ProcessHighRange2) / 2
                    ProcessOut1high.Minimum = (ProcessLowRange1 + ProcessLowRange2) / 2
                    ProcessOut1high.Maximum = (ProcessHighRange1 + ProcessHighRange2) / 2
                End If

                ' Bounds are cut to three decimals so that the stored values, rounded the same way
                ' below, compare against exactly the limits the controls hold.
                ProcessOut1low.Minimum = Math.Round(ProcessOut1low.Minimum, 3)
                ProcessOut1low.Maximum = Math.Round(ProcessOut1low.Maximum, 3)
                ProcessOut1high.Minimum = Math.Round(ProcessOut1high.Minimum, 3)
                ProcessOut1high.Maximum = Math.Round(ProcessOut1high.Maximum, 3)

                ' The stored low and high output values are rounded in the record itself, so the
                ' record is changed even if the user edits nothing.
                Globals.DATA_1.outAnaValue(0) = Math.Round(Globals.DATA_1.outAnaValue(0), 3)
                Globals.DATA_1.outAnaValue(1) = Math.Round(Globals.DATA_1.outAnaValue(1), 3)

                ' A stored low value above the maximum is reset to the middle of the range, not to
                ' the maximum. With 0..96 a stored 150 becomes 48. A value below the minimum is
                ' raised to the minimum. Both checks run before Value is assigned, so the value
                ' given to the control lies within its bounds.
                If Globals.DATA_1.outAnaValue(0) > ProcessOut1low.Maximum Then
                    Globals.DATA_1.outAnaValue(0) = ((ProcessOut1low.Maximum - ProcessOut1low.Minimum) / 2) + ProcessOut1low.Minimum
                End If
                If Globals.DATA_1.outAnaValue(0) < ProcessOut1low.Minimum Then
                    Globals.DATA_1.outAnaValue(0) = ProcessOut1low.Minimum
                End If

                ' The high value is tested against the high control's bounds but reset to the
                ' midpoint of the low control's range. Every mode branch above gives the two
                ' controls identical bounds, so the midpoints match in those cases.
                If Globals.DATA_1.outAnaValue(1) > ProcessOut1high.Maximum Then
                    Globals.DATA_1.outAnaValue(1) = ((ProcessOut1low.Maximum - ProcessOut1low.Minimum) / 2) + ProcessOut1low.Minimum
                End If
                If Globals.DATA_1.outAnaValue(1) < ProcessOut1high.Minimum Then
                    Globals.DATA_1.outAnaValue(1) = ProcessOut1high.Minimum
                End If

                ' The flag is lowered before the output values are assigned.
                Globals.loading = False

                ProcessOut1low.Value = Globals.DATA_1.outAnaValue(0)
                ProcessOut1high.Value = Globals.DATA_1.outAnaValue(1)

                ' For load compensation only the maximum is checked. A larger stored value is
                ' lowered to the control's maximum and written back to the record.
                If Globals.DATA_1.outAnaValue(6) > ValueLoadComCH1.Maximum Then
                    Globals.DATA_1.outAnaValue(6) = ValueLoadComCH1.Maximum
                End If

                ValueLoadComCH1.Value = Globals.DATA_1.outAnaValue(6)

                ' Only the high value is capped at its control's maximum. The low value at index 4
                ' is assigned as stored.
                If Globals.DATA_1.outAnaValue(5) > UpDownOut1High.Maximum Then
                    Globals.DATA_1.outAnaValue(5) = UpDownOut1High.Maximum
                End If

                upDownOut1Low.Value = Globals.DATA_1.outAnaValue(4)
                UpDownOut1High.Value = Globals.DATA_1.outAnaValue(5)

                ' The grid is redrawn last, after all channel 1 controls hold their new values.
                Draw_X_Y_Grid1()

            ElseIf channel = 2 Then

                ' Channel 2 follows the same steps against DATA_2 and the channel 2 controls. The
                ' output-type block comes before the preset here, unlike channel 1, but neither
                ' depends on the other.
                txtTagNumber2.Text = Globals.DATA_2.tag_number

                Globals.loading = True

                ' As for channel 1, only the value 4 selects milliamps.
                If Globals.DATA_2.inputInt(3) = 4 Then
                    RadButtIn2mA.Checked = True
                    RadButtIn2Volts.Checked = False
                    input_units2 = "mA"
                    lblCh2DampingDescription.Text = "Damping Seconds/mA"
                Else
                    RadButtIn2mA.Checked = False
                    RadButtIn2Volts.Checked = True
                    input_units2 = "Volts"
                    lblCh2DampingDescription.Text = "Damping Seconds/Volt"
                End If

                If Globals.DATA_2.outAnaInt(0) = 0 Then
                    RadButtOut2mA.Checked = True
                    RadButtOut2Volts.Checked = False
                    lblLoadCompCH2.Visible = False
                    ValueLoadComCH2.Visible = False
                Else
                    RadButtOut2mA.Checked = False
                    RadButtOut2Volts.Checked = True
                    lblLoadCompCH2.Visible = True
                    ValueLoadComCH2.Visible = True
                End If

                If Globals.DATA_2.outAnaInt(3) = 0 Then
                    SetInPresetCh2.Checked = False
                Else
                    SetInPresetCh2.Checked = True
                End If

                PresetInCh2.Value = Globals.DATA_2.mathValue(0)

                DampingRise2.Value = Globals.DATA_2.outAnaInt(4)
                DampingFall2.Value = Globals.DATA_2.outAnaInt(5)

                segments2.Value = Globals.DATA_2.inputInt(2)
                txtIn2Processunits.Text = Globals.DATA_2.unitsString
                lblOut2ProcessUnits.Text = Globals.DATA_2.unitsString
                cboOut2Source.SelectedIndex = Globals.DATA_2.outAnaInt(1)

                ' Source indexes 12 and above hide the channel 2 range controls and leave their
                ' bounds unchanged.
                If Globals.DATA_2.outAnaInt(1) < 12 Then
                    lblOut2ProcessUnits.Visible = True
                    lblprocessoutUnitsCH2.Visible = True
                    lblprocessoutToCh2.Visible = True
                    ProcessOut2Low.Visible = True
                    ProcessOut2High.Visible = True
                    UpDownOut2High.Visible = True
                    Label30.Visible = True
                Else
                    lblOut2ProcessUnits.Visible = False
                    lblprocessoutUnitsCH2.Visible = False
                    lblprocessoutToCh2.Visible = False
                    ProcessOut2Low.Visible = False
                    ProcessOut2High.Visible = False
                    UpDownOut2High.Visible = False
                    Label30.Visible = False
                End If

                ' The source table is the one used for channel 1, and it draws on both channels'
                ' input ranges. Which channel is being edited only changes which controls receive
                ' the bounds.
                If Globals.DATA_2.outAnaInt(1) = 0 Then
                    ProcessOut2Low.Minimum = ProcessLowRange1
                    ProcessOut2Low.Maximum = ProcessHighRange1

                    ProcessOut2High.Minimum = ProcessLowRange1
                    ProcessOut2High.Maximum = ProcessHighRange1
                ElseIf Globals.DATA_2.outAnaInt(1) = 1 Then
                    ProcessOut2Low.Minimum = ProcessLowRange2
                    ProcessOut2Low.Maximum = ProcessHighRange2

                    ProcessOut2High.Minimum = ProcessLowRange2
                    ProcessOut2High.Maximum = ProcessHighRange2
                ElseIf Globals.DATA_2.outAnaInt(1) = 2 Then
                    ProcessOut2Low.Minimum = ProcessLowRange1 + ProcessLowRange2
                    ProcessOut2Low.Maximum = ProcessHighRange1 + ProcessHighRange2

                    ProcessOut2High.Minimum = ProcessLowRange1 + ProcessLowRange2
                    ProcessOut2High.Maximum = ProcessHighRange1 + ProcessHighRange2
                ElseIf Globals.DATA_2.outAnaInt(1) = 3 Then
                    ProcessOut2Low.Minimum = ProcessLowRange1 - ProcessHighRange2
                    ProcessOut2Low.Maximum = ProcessHighRange1 - ProcessLowRange2

                    ProcessOut2High.Minimum = ProcessLowRange1 - ProcessHighRange2
                    ProcessOut2High.Maximum = ProcessHighRange1 - ProcessLowRange2
                ElseIf Globals.DATA_2.outAnaInt(1) = 4 Then

                    ' Mode 4 again raises a negative lower bound to zero and replaces a negative
                    ' upper bound with its magnitude.
                    dmm = ProcessLowRange1 - ProcessHighRange2

                    If dmm < 0.0 Then
                        dmm = 0
                    End If

                    ProcessOut2Low.Minimum = dmm
                    ProcessOut2High.Minimum = dmm

                    dmm = ProcessHighRange1 - ProcessLowRange2

                    If dmm < 0.0 Then
                        dmm = dmm * -1.0
                    End If

                    ProcessOut2Low.Maximum = dmm
                    ProcessOut2High.Maximum = dmm
                ElseIf Globals.DATA_2.outAnaInt(1) = 5 Then
                    ' This test uses less-than where channel 1 uses greater-than with the branches
                    ' swapped. Both pick the smaller low.
                    If ProcessLowRange1 < ProcessLowRange2 Then
                        ProcessOut2Low.Minimum = ProcessLowRange1
                        ProcessOut2High.Minimum = ProcessLowRange1
                    Else
                        ProcessOut2Low.Minimum = ProcessLowRange2
                        ProcessOut2High.Minimum = ProcessLowRange2
                    End If
                    If ProcessHighRange1 > ProcessHighRange2 Then
                        ProcessOut2Low.Maximum = ProcessHighRange1
                        ProcessOut2High.Maximum = ProcessHighRange1
                    Else
                        ProcessOut2Low.Maximum = ProcessHighRange2
                        ProcessOut2High.Maximum = ProcessHighRange2
                    End If
                ElseIf Globals.DATA_2.outAnaInt(1) = 6 Then
                    If ProcessLowRange1 < ProcessLowRange2 Then
                        ProcessOut2Low.Minimum = ProcessLowRange1
                        ProcessOut2High.Minimum = ProcessLowRange1
                    Else
                        ProcessOut2Low.Minimum = ProcessLowRange2
                        ProcessOut2High.Minimum = ProcessLowRange2
                    End If
                    If ProcessHighRange1 > ProcessHighRange2 Then
                        ProcessOut2Low.Maximum = ProcessHighRange1
                        ProcessOut2High.Maximum = ProcessHighRange1
                    Else
                        ProcessOut2Low.Maximum = ProcessHighRange2
                        ProcessOut2High.Maximum = ProcessHighRange2
                    End If
                ElseIf Globals.DATA_2.outAnaInt(1) = 7 Then
                    ' The corner products are placed in Limit, and after sort_limits min_maths and
                    ' max_maths are read as the channel 2 bounds.
                    Limit(0) = ProcessLowRange1 * ProcessLowRange2
                    Limit(1) = ProcessLowRange1 * ProcessHighRange2
                    Limit(2) = ProcessHighRange1 * ProcessLowRange2
                    Limit(3) = ProcessHighRange1 * ProcessHighRange2
                    sort_limits()
                    ProcessOut2Low.Minimum = min_maths
                    ProcessOut2Low.Maximum = max_maths
                    ProcessOut2High.Minimum = min_maths
                    ProcessOut2High.Maximum = max_maths
                ElseIf Globals.DATA_2.outAnaInt(1) = 8 Then
                    ProcessOut2Low.Minimum = -10000000
                    ProcessOut2Low.Maximum = 10000000
                    ProcessOut2High.Minimum = -10000000
                    ProcessOut2High.Maximum = 10000000
                ElseIf Globals.DATA_2.outAnaInt(1) = 9 Then
                    ' The squared ranges again mix in two zero entries, so zero is among the
                    ' values handed to sort_limits.
                    Limit(0) = ProcessLowRange1 * ProcessLowRange1
                    Limit(1) = ProcessLowRange1 * 0
                    Limit(2) = ProcessHighRange1 * 0.0
                    Limit(3) = ProcessHighRange1 * ProcessHighRange1
                    sort_limits()
                    ProcessOut2Low.Minimum = min_maths
                    ProcessOut2Low.Maximum = max_maths
                    ProcessOut2High.Minimum = min_maths
                    ProcessOut2High.Maximum = max_maths
                ElseIf Globals.DATA_2.outAnaInt(1) = 10 Then
                    Limit(0) = ProcessLowRange2 * ProcessLowRange2
                    Limit(1) = ProcessLowRange2 * 0
                    Limit(2) = ProcessHighRange2 * 0.0
                    Limit(3) = ProcessHighRange2 * ProcessHighRange2
                    sort_limits()
                    ProcessOut2Low.Minimum = min_maths
                    ProcessOut2Low.Maximum = max_maths
                    ProcessOut2High.Minimum = min_maths
                    ProcessOut2High.Maximum = max_maths
                ElseIf Globals.DATA_2.outAnaInt(1) = 11 Then
                    ProcessOut2Low.Minimum = (ProcessLowRange1 + ProcessLowRange2) / 2
                    ProcessOut2Low.Maximum = (ProcessHighRange1 + ProcessHighRange2) / 2
                    ProcessOut2High.Minimum = (ProcessLowRange1 + ProcessLowRange2) / 2
                    ProcessOut2High.Maximum = (ProcessHighRange1 + ProcessHighRange2) / 2
                End If

                ' The channel 2 bounds are rounded to three decimals before the stored values are
                ' compared with them.
                ProcessOut2Low.Minimum = Math.Round(ProcessOut2Low.Minimum, 3)
                ProcessOut2Low.Maximum = Math.Round(ProcessOut2Low.Maximum, 3)
                ProcessOut2High.Minimum = Math.Round(ProcessOut2High.Minimum, 3)
                ProcessOut2High.Maximum = Math.Round(ProcessOut2High.Maximum, 3)

                Globals.DATA_2.outAnaValue(0) = Math.Round(Globals.DATA_2.outAnaValue(0), 3)
                Globals.DATA_2.outAnaValue(1) = Math.Round(Globals.DATA_2.outAnaValue(1), 3)

                ' An out-of-range channel 2 value is clamped and written back to DATA_2 by the
                ' same rules as channel 1: midpoint when too high, minimum when too low.
                If Globals.DATA_2.outAnaValue(0) > ProcessOut2Low.Maximum Then
                    Globals.DATA_2.outAnaValue(0) = ((ProcessOut2Low.Maximum - ProcessOut2Low.Minimum) / 2) + ProcessOut2Low.Minimum
                End If
                If Globals.DATA_2.outAnaValue(0) < ProcessOut2Low.Minimum Then
                    Globals.DATA_2.outAnaValue(0) = ProcessOut2Low.Minimum
                End If

                If Globals.DATA_2.outAnaValue(1) > ProcessOut2High.Maximum Then
                    Globals.DATA_2.outAnaValue(1) = ((ProcessOut2Low.Maximum - ProcessOut2Low.Minimum) / 2) + ProcessOut2Low.Minimum
                End If
                If Globals.DATA_2.outAnaValue(1) < ProcessOut2High.Minimum Then
                    Globals.DATA_2.outAnaValue(1) = ProcessOut2High.Minimum
                End If

            ' This tail runs only for channel 2, after its bounds are set and its stored values
            ' are clamped, and writes channel 2's process, load compensation and high value
            ' controls and redraws its grid.
            Globals.loading = False

            ProcessOut2Low.Value = Globals.DATA_2.outAnaValue(0)
            ProcessOut2High.Value = Globals.DATA_2.outAnaValue(1)


            ' Only the maximum of the load compensation control is enforced before its value is
            ' assigned.
            If Globals.DATA_2.outAnaValue(6) > ValueLoadComCH2.Maximum Then

                Globals.DATA_2.outAnaValue(6) = ValueLoadComCH2.Maximum

            End If

            ValueLoadComCH2.Value = Globals.DATA_2.outAnaValue(6)

            If Globals.DATA_2.outAnaValue(5) > UpDownOut2High.Maximum Then
                Globals.DATA_2.outAnaValue(5) = UpDownOut2High.Maximum
            End If

            ' The low value at index 4 is assigned without a bounds check. The high value at index
            ' 5 has just been capped.
            UpDownOut2Low.Value = Globals.DATA_2.outAnaValue(4)
            UpDownOut2High.Value = Globals.DATA_2.outAnaValue(5)

            Draw_X_Y_Grid2()

            End If

        End If

    End Sub


End Class
