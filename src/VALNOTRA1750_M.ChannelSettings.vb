' Handles the channel settings page of this form. The input-type radio buttons load fixed default
' tables into DATA_1 or DATA_2 and then call ConfigToEditor to show them, while the damping,
' segment and output controls each write a single entry into those same arrays. Almost every
' change shows ToolStripWarning, whose VisibleChanged event starts Timer5 to blink its icon. A
' loading flag guards most handlers so that values set in code while the form fills do not reapply
' defaults. ButtonScreen and ButtonHalt start and stop recording through Timerscan and Timer4, and
' the remaining handlers swap toolbar images on hover or on timer ticks.
Partial Public Class VALNOTRA1750_M
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Counts calls in a Static local, which keeps its value between calls and is shared by every
    ''' caller. After enough calls it forces USB_Busy to False and restarts the count, so a loop
    ''' that waits on that flag is released. The count is reset only at the limit, so calls from
    ''' earlier waits also count toward it.
    ''' </summary>
    Private Sub USB_Timeout()                       '   If we havn't got the data after many tries something is wrong
        Static timeoutCount As Integer = 0
        timeoutCount += 1
        ' The test is strictly greater than, so call 100000 leaves USB_Busy alone and call 100001
        ' clears it.
        If timeoutCount > 100000 Then
            USB_Busy = False
            timeoutCount = 0
        End If
    End Sub

    ''' <summary>
    ''' When channel 1 switches to volts, this replaces its whole input and analogue-output tables
    ''' with fixed defaults, sets the damping label and process-unit text, and then calls
    ''' ConfigToEditor(1). The radio button being unchecked also raises CheckedChanged, but the
    ''' Checked test lets only the newly checked one do the work.
    ''' </summary>
    Private Sub RadButtIn1Volts_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadButtIn1Volts.CheckedChanged '   if this radio button is checked then setup the unit defaults
        ' Nothing runs while loading is True, so code that sets the radio buttons while filling
        ' the form does not wipe the channel's stored table.
        If Not loading Then
            If RadButtIn1Volts.Checked Then
                input_units1 = "Volts"                                          '   verbose
                lblCh1DampingDescription.Text = "Damping Seconds/Volt"
                txtIn1ProcessUnits.Text = "PV"
                If Not loading Then
                    ' The first eight inputLin entries are set as pairs: -55,-55, then 0,0, then
                    ' 55,55, then 0,0.
                    DATA_1.inputLin(0) = -55                                     ' set up default values
                    DATA_1.inputLin(1) = -55
                    DATA_1.inputLin(2) = 0                                        ' set up default values
                    DATA_1.inputLin(3) = 0                                       ' set up default values
                    DATA_1.inputLin(4) = 55                                      ' set up default values
                    DATA_1.inputLin(5) = 55                                     ' set up default values
                    DATA_1.inputLin(6) = 0                                        ' set up default values
                    DATA_1.inputLin(7) = 0                                       ' set up default values

                    ' inputInt(2) is the entry Segments1 writes, so the default of 3 becomes the
                    ' segment count shown after ConfigToEditor. For volts inputInt(3) is 5, while
                    ' the channel 2 mA handler uses 4.
                    DATA_1.inputInt(0) = 0                     'Set up defaults
                    DATA_1.inputInt(1) = 1                                   'Set up defaults
                    DATA_1.inputInt(2) = 3                                       'Set up defaults
                    DATA_1.inputInt(3) = 5                              'Set up defaults

                    ' Clears the remaining 36 entries, indices 8 through 43, so no values from the
                    ' previous setup survive past the defaults.
                    For X = 8 To 43
                        DATA_1.inputLin(X) = 0
                    Next

                    ' Both output spin boxes are limited to 0–21.5 for either input type, which is
                    ' wider than the 4 and 20 placed in outAnaValue(4) and outAnaValue(5).
                    upDownOut1Low.Minimum = 0                                           'actual limit of Process 1 analogue output
                    upDownOut1Low.Maximum = 21.5
                    '*************************************************************************
                    UpDownOut1High.Minimum = 0                                           'actual limit of Process 1 analogue output
                    UpDownOut1High.Maximum = 21.5
                    '*************************************************************************
                    DATA_1.outAnaValue(0) = 0                                      '   Set up Out 1 defaults
                    DATA_1.outAnaValue(1) = 10                                      '   Set up Out 1 defaults
                    DATA_1.outAnaValue(2) = 0                                 'Set up Out 1 defaults
                    DATA_1.outAnaValue(3) = 0                                '   Set up Out 1 defaults
                    DATA_1.outAnaValue(4) = 4                                      '   Set up Out 1 defaults
                    DATA_1.outAnaValue(5) = 20                                    '   Set up Out 1 defaults
                    DATA_1.outAnaValue(6) = 1000                                      '   Set up Out 1 defaults
                    DATA_1.outAnaValue(7) = 0                                      '   Set up Out 1 defaults

                    ' outAnaInt(4) and outAnaInt(5) are the damping rise and fall entries written
                    ' by DampingRise1 and DampingFall1, and both are reset to 0 here. For channel
                    ' 1 outAnaInt(1) is 0, while both channel 2 handlers set it to 1.
                    DATA_1.outAnaInt(0) = 0       ' Set up Out 1 defaults
                    DATA_1.outAnaInt(1) = 0              ' Set up Out 1 defaults
                    DATA_1.outAnaInt(2) = 1                         '   Set up Out 1 defaults
                    DATA_1.outAnaInt(3) = 0                               '   Set up Out 1 defaults
                    DATA_1.outAnaInt(4) = 0   ' Set up Out 1 defaults
                    DATA_1.outAnaInt(5) = 0                                  'Set up Out 1 defaults
                    DATA_1.outAnaInt(6) = 0                                         'Set up Out 1 defaults
                    DATA_1.outAnaInt(7) = 0                                           'Set up Out 1 defaults

                    '   End Of Set up defaults for datagrid

                End If

                ' Called after DATA_1 is filled, so the editor is refreshed from the new defaults
                ' rather than the old table.
                ConfigToEditor(1)

                ' Set last, so the blinking warning appears only once the change has been applied.
                ToolStripWarning.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' The mA variant for channel 2 follows the same order as the volts handlers: labels first,
    ''' then defaults into DATA_2, then ConfigToEditor(2), then the warning.
    ''' </summary>
    Private Sub RadButtIn2mA_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadButtIn2mA.CheckedChanged   '   if this radio button is checked then setup the unit defaults
        If Not loading Then
            If RadButtIn2mA.Checked Then
                input_units2 = "mA"             '   verbose
                lblCh2DampingDescription.Text = "Damping Seconds/mA"
                txtIn2Processunits.Text = "PV"
                If Not loading Then
                    ' Uses the same -55/0/55 pairs as the volts case. In the input tables, mA
                    ' differs from volts only in inputInt(3), which is 4 here and 5 for volts.
                    DATA_2.inputLin(0) = -55
                    DATA_2.inputLin(1) = -55
                    DATA_2.inputLin(2) = 0                                        ' set up default values
                    DATA_2.inputLin(3) = 0                                       ' set up default values
                    DATA_2.inputLin(4) = 55                                      ' set up default values
                    DATA_2.inputLin(5) = 55                                      ' set up default values
                    DATA_2.inputLin(6) = 0                                        ' set up default values
                    DATA_2.inputLin(7) = 0                                       ' set up default values

                    DATA_2.inputInt(0) = 0        'Set up defaults
                    DATA_2.inputInt(1) = 1       'Set up defaults
                    DATA_2.inputInt(2) = 3                                       'Set up defaults
                    DATA_2.inputInt(3) = 4  'Set up defaults


                    For X = 8 To 43
                        DATA_2.inputLin(X) = 0                                          'set default value
                    Next

                    '*************************************************************************
                    UpDownOut2Low.Minimum = 0
                    UpDownOut2Low.Maximum = 21.5
                    '*************************************************************************
                    '*************************************************************************
                    UpDownOut2High.Minimum = 0
                    UpDownOut2High.Maximum = 21.5
                    '*************************************************************************
                    DATA_2.outAnaValue(0) = 4
                    DATA_2.outAnaValue(1) = 20
                    DATA_2.outAnaValue(2) = 0
                    DATA_2.outAnaValue(3) = 0
                    DATA_2.outAnaValue(4) = 4
                    DATA_2.outAnaValue(5) = 20
                    DATA_2.outAnaValue(6) = 1000
                    DATA_2.outAnaValue(7) = 0

                    DATA_2.outAnaInt(0) = 0    ' Set up Out 2 defaults
                    DATA_2.outAnaInt(1) = 1    ' Set up Out 2 defaults
                    DATA_2.outAnaInt(2) = 1                               ' Set up Out 2 defaults
                    DATA_2.outAnaInt(3) = 0                                              ' Set up Out 2 defaults
                    DATA_2.outAnaInt(4) = 0    ' Set up Out 2 defaults
                    DATA_2.outAnaInt(5) = 0                                                 ' Set up Out 2 defaults
                    DATA_2.outAnaInt(6) = 0                                                 ' Set up Out 2 defaults
                    DATA_2.outAnaInt(7) = 0                                         ' Set up Out 2 defaults
                End If

                ' Refreshes the editor only after every DATA_2 entry has its default.
                ConfigToEditor(2)

                ToolStripWarning.Visible = True
            End If


        End If
    End Sub

    ''' <summary>
    ''' Volts defaults for channel 2 match the channel 1 volts defaults entry for entry, except that
    ''' outAnaInt(1) is 1 here instead of 0.
    ''' </summary>
    Private Sub RadButtIn2Volts_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadButtIn2Volts.CheckedChanged       '   if this radio button is checked then setup the unit defaults
        If Not loading Then
            If RadButtIn2Volts.Checked Then
                input_units2 = "Volts"          '   verbose
                lblCh2DampingDescription.Text = "Damping Seconds/Volt"
                txtIn2Processunits.Text = "PV"
                If Not loading Then

                    DATA_2.inputLin(0) = -55
                    DATA_2.inputLin(1) = -55
                    DATA_2.inputLin(2) = 0                                        ' set up default values
                    DATA_2.inputLin(3) = 0                                       ' set up default values
                    DATA_2.inputLin(4) = 55                                      ' set up default values
                    DATA_2.inputLin(5) = 55                                      ' set up default values
                    DATA_2.inputLin(6) = 0                                        ' set up default values
                    DATA_2.inputLin(7) = 0                                       ' set up default values

                    DATA_2.inputInt(0) = 0                     'Set up defaults
                    DATA_2.inputInt(1) = 1                                   'Set up defaults
                    DATA_2.inputInt(2) = 3                                       'Set up defaults
                    DATA_2.inputInt(3) = 5                              'Set up defaults



                    ' Clears indices 8 to 43 of DATA_2.inputLin, which is 36 entries past the
                    ' eight defaults above.
                    For X = 8 To 43
                        DATA_2.inputLin(X) = 0
                    Next

                    '*************************************************************************
                    UpDownOut2Low.Minimum = 0
                    UpDownOut2Low.Maximum = 21.5
                    '*************************************************************************
                    '*************************************************************************
                    UpDownOut2High.Minimum = 0
                    UpDownOut2High.Maximum = 21.5
                    '*************************************************************************
                    DATA_2.outAnaValue(0) = 0
                    DATA_2.outAnaValue(1) = 10
                    DATA_2.outAnaValue(2) = 0
                    DATA_2.outAnaValue(3) = 0
                    DATA_2.outAnaValue(4) = 4
                    DATA_2.outAnaValue(5) = 20
                    DATA_2.outAnaValue(6) = 1000
                    DATA_2.outAnaValue(7) = 0

                    DATA_2.outAnaInt(0) = 0    ' Set up Out 2 defaults
                    DATA_2.outAnaInt(1) = 1    ' Set up Out 2 defaults
                    DATA_2.outAnaInt(2) = 1                         '   Set up Out 2 defaults
                    DATA_2.outAnaInt(3) = 0                              '   Set up Out 2 defaults
                    DATA_2.outAnaInt(4) = 0    ' Set up Out 2 defaults
                    DATA_2.outAnaInt(5) = 0                                  'Set up Out 2 defaults
                    DATA_2.outAnaInt(6) = 0                                         'Set up Out 2 defaults
                    DATA_2.outAnaInt(7) = 0                                           'Set up Out 2 defaults


                End If
                ConfigToEditor(2)
                ToolStripWarning.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the spin box Decimal into outAnaValue(4). The value is already held within 0–21.5 by
    ''' the Minimum and Maximum set in the radio-button handlers.
    ''' </summary>
    Private Sub upDownOut1Low_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upDownOut1Low.ValueChanged
        If Not loading Then
            DATA_1.outAnaValue(4) = upDownOut1Low.Value
            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub ProcessOut1low_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOut1low.Click
    End Sub

    Private Sub ProcessOut1low_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOut1low.GotFocus
    End Sub

    Private Sub ProcessOut1high_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOut1high.Click
    End Sub

    Private Sub ProcessOut1high_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOut1high.GotFocus
    End Sub



    Private Sub ProcessOut2Low_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOut2Low.Click

    End Sub

    Private Sub ProcessOut2Low_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOut2Low.GotFocus

    End Sub

    Private Sub ProcessOut2High_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOut2High.Click

    End Sub

    Private Sub ProcessOut2High_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOut2High.GotFocus
    End Sub

    Private Sub ProcessOut2High_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOut2High.ValueChanged
        ToolStripWarning.Visible = True
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Changes to the process output boxes only raise the warning. Their values are not copied into
    ''' DATA_1 or DATA_2 by these handlers.
    ''' </summary>
    Private Sub ProcessOut1low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOut1low.ValueChanged
        ToolStripWarning.Visible = True
    End Sub
    Private Sub txtIn1ProcessLow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripWarning.Visible = True
    End Sub

    Private Sub txtIn2ProcessLow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripWarning.Visible = True
    End Sub

    Private Sub txtIn2ProcessHigh_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ProcessOut1high_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOut1high.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ProcessOut2Low_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessOut2Low.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Stores the segment count in inputInt(2) and redraws the channel 1 chart grid. CType rounds a
    ''' fractional Decimal to the nearest whole number, with halves going to the even number, so 2.5
    ''' becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Private Sub Segments1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Segments1.ValueChanged
        '   updates chart gridlines

        If Not loading Then
            DATA_1.inputInt(2) = CType(Segments1.Value, Integer)

            Draw_X_Y_Grid1()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Channel 2 version: it stores into DATA_2.inputInt(2) and redraws with Draw_X_Y_Grid2.
    ''' </summary>
    Private Sub segments2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles segments2.ValueChanged
        If Not loading Then
            DATA_2.inputInt(2) = CType(segments2.Value, Integer)

            Draw_X_Y_Grid2()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Runs EditorToConfig(1), then stores the rise value in outAnaInt(4), then runs
    ''' ConfigToEditor(1). Because the store sits between the two calls, ConfigToEditor refreshes
    ''' the editor from a DATA_1 that already holds the new damping value.
    ''' </summary>
    Private Sub DampingRise1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DampingRise1.ValueChanged
        If Not loading Then
            EditorToConfig(1)  '   only need to get this information
            DATA_1.outAnaInt(4) = CType(DampingRise1.Value, Integer)
            ConfigToEditor(1) '   only need to get this information
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same three-step order for channel 2, writing the rise value into
    ''' DATA_2.outAnaInt(4).
    ''' </summary>
    Private Sub DampingRise2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DampingRise2.ValueChanged
        If Not loading Then
            EditorToConfig(2)   '   only need to get this information
            DATA_2.outAnaInt(4) = CType(DampingRise2.Value, Integer)
            ConfigToEditor(2) '   only need to get this information
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Damping fall goes into outAnaInt(5), using the same EditorToConfig, store, ConfigToEditor
    ''' sequence as the rise handlers.
    ''' </summary>
    Private Sub DampingFall1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DampingFall1.ValueChanged
        If Not loading Then
            EditorToConfig(1)
            DATA_1.outAnaInt(5) = CType(DampingFall1.Value, Integer)
            ConfigToEditor(1) '   only need to get this information
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Channel 2 fall value goes into DATA_2.outAnaInt(5), using the same order as the other
    ''' damping handlers.
    ''' </summary>
    Private Sub DampingFall2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DampingFall2.ValueChanged
        If Not loading Then
            EditorToConfig(2)
            DATA_2.outAnaInt(5) = CType(DampingFall2.Value, Integer)
            ConfigToEditor(2) '   only need to get this information
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' This handler has no loading guard, so it runs for every cell change in the channel 2 grid.
    ''' It calls EditorToConfig(2) and then ConfigToEditor(2), in the same order the damping
    ''' handlers use.
    ''' </summary>
    Private Sub DataGridChannel2_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel2.CellValueChanged

        EditorToConfig(2)

        ConfigToEditor(2)
        ProcessOut2Low_Click(1, Nothing)
        ProcessOut2High_Click(1, Nothing)
    End Sub

    ''' <summary>
    ''' Channel 1 grid version, also unguarded by loading, which calls EditorToConfig(1) and then
    ''' ConfigToEditor(1).
    ''' </summary>
    Private Sub DataGridChannel1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellValueChanged
        EditorToConfig(1) '   only need to get this information

        ConfigToEditor(1)
        ProcessOut1low_Click(1, Nothing)
        ProcessOut1high_Click(1, Nothing)


    End Sub

    ''' <summary>
    ''' Starts recording. Timer4 starts blinking the scan icon, EventCount restarts at zero,
    ''' start_scan is called and Timerscan is enabled to update the display. The start button is
    ''' then hidden and the halt button shown and focused.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True

        EventCount = 0                                      '   number of times display has been written to
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black
        Timerscan.Enabled = True                            '   update display on timer when flag is true
        PanelMonitor.Visible = True                         '   make small screen visible
        ButtonHalt.Visible = True                           '   show halt button
        ButtonScreen.Visible = False
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red
        ButtonHalt.Focus()

        ' RECORD_HALT is cleared after the timers are already running.
        RECORD_HALT = 0                                     '   clear halt flag
    End Sub

    ''' <summary>
    ''' Undoes the start by stopping Timer4 and Timerscan, hiding the monitor panel and zeroing
    ''' EventCount. The still record8 image is put back because Timer4 may stop on either of its two
    ''' blink frames. ButtonScreen is left hidden by this handler.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8
        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False                           '   stop graphic screen being updated by timer
        EventCount = 0

    End Sub

    ''' <summary>
    ''' Timer intervals are in milliseconds, so each ScanRate unit is one minute: a value of 2 gives
    ''' 120000 ms, and 0.5 gives 30000 ms. The timer needs an interval of at least 1, so ScanRate
    ''' must be above 0 when this runs.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = ScanRate.Value * 60000         '   calculate interval in minutes
    End Sub
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Finds the largest and smallest of Limit(0) to Limit(3) and stores them in max_maths and
    ''' min_maths. Each starts from Limit(0) and is replaced only by a strictly larger or smaller
    ''' value. For example, 5, -2, 9, 0 gives max_maths 9 and min_maths -2. Indices past 3 are not
    ''' examined.
    ''' </summary>
    Private Sub sort_limits()

        max_maths = Limit(0)                        '   set maths to first limit for comparison with others
        If max_maths < Limit(1) Then max_maths = Limit(1)
        If max_maths < Limit(2) Then max_maths = Limit(2)
        If max_maths < Limit(3) Then max_maths = Limit(3)


        min_maths = Limit(0)                        '   set maths to first limit for comparison with others
        If min_maths > Limit(1) Then min_maths = Limit(1)
        If min_maths > Limit(2) Then min_maths = Limit(2)
        If min_maths > Limit(3) Then min_maths = Limit(3)


    End Sub

    ''' <summary>
    ''' Shows the channel 1 preset box only while the checkbox is checked, and raises the warning
    ''' whether it is checked or cleared.
    ''' </summary>
    Private Sub SetInPresetCh1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetInPresetCh1.CheckedChanged
        If SetInPresetCh1.Checked = True Then
            PresetInCh1.Visible = True
        ElseIf SetInPresetCh1.Checked = True Then
            PresetInCh1.Visible = True
        Else
            PresetInCh1.Visible = False
        End If
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Same behaviour for channel 2: PresetInCh2 is visible only while SetInPresetCh2 is checked,
    ''' and the warning is shown in both states.
    ''' </summary>
    Private Sub SetInPresetCh2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetInPresetCh2.CheckedChanged
        If SetInPresetCh2.Checked = True Then
            PresetInCh2.Visible = True
        Else
            PresetInCh2.Visible = False
        End If
        ToolStripWarning.Visible = True
    End Sub

    Private Sub PresetInCh1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetInCh1.ValueChanged
        ToolStripWarning.Visible = True

    End Sub

    Private Sub PresetInCh2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PresetInCh2.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Builds the help file path from the common application data folder, the Supplier_Name folder
    ''' and a fixed sub-path. Process.Start passes that path to the shell, which opens it with
    ''' whatever program is registered for .pdf files.
    ''' </summary>
    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.Click

        Dim Mysettingsfolder As New specialfolder
        Dim application As String
        application = Mysettingsfolder.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\VALNOTRA1750M.pdf"

        ' handle pdf files on other workstations
        System.Diagnostics.Process.Start(application)

    End Sub

    ''' <summary>
    ''' Changing the resolution selection only raises the warning; no DATA entry is written here.
    ''' </summary>
    Private Sub CboResolution_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboResolution.SelectedIndexChanged
        ToolStripWarning.Visible = True
    End Sub





    Private Sub ValueLoadComCH1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValueLoadComCH1.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ValueLoadComCH2_ValueChanged(sender As Object, e As EventArgs) Handles ValueLoadComCH2.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' After each row is painted, draws its row number in the header, 20 px right of and 4 px below
    ''' the row's top-left corner. The string "1" is converted back to a number and added to the
    ''' zero-based RowIndex, so row 0 is labelled 1. Using disposes the brush after every row.
    ''' </summary>
    Private Sub DataGridChannel1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel1.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DataGridChannel1.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + (1).ToString(System.Globalization.CultureInfo.CurrentUICulture)), Me.DataGridChannel1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub

    ''' <summary>
    ''' Draws the same one-based row numbers for the channel 2 grid, using that grid's header colour
    ''' and font.
    ''' </summary>
    Private Sub DataGridChannel2_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel2.RowPostPaint
        Using b As SolidBrush = New SolidBrush(DataGridChannel2.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + (1).ToString(System.Globalization.CultureInfo.CurrentUICulture)), Me.DataGridChannel2.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the DataGridView from showing its default
    ''' error dialog when a cell value cannot be converted or committed.
    ''' </summary>
    Private Sub DataGridChannel1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridChannel1.DataError
    End Sub

    Private Sub DataGridChannel2_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridChannel2.DataError
    End Sub

    ''' <summary>
    ''' Shows the red power icon while the pointer is over the close button; MouseLeave restores the
    ''' plain one.
    ''' </summary>
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red      '       change icon picture
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26      '       change icon picture
    End Sub

    ''' <summary>
    ''' Each tick swaps the write icon between its arrow and no-arrow frames, flipping writeicon to
    ''' choose the next frame. At 200 ms per tick, one full blink takes 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue  '   change icon picture at double speed
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow '   change icon picture at double speed
        End If
        writeicon = Not writeicon
    End Sub

    ''' <summary>
    ''' Starts the blink only while the pointer is over the write button and sets a 200 ms tick.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub

    ''' <summary>
    ''' Stopping the timer leaves whichever frame was last drawn, so the plain download61 image is
    ''' set explicitly.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61 '   change icon picture

    End Sub

    ''' <summary>
    ''' Read-button blink works like the write one, alternating two frames through readicon every
    ''' 200 ms tick.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow   ' change icon picture at double speed
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub

    ''' <summary>
    ''' Restores upload36 because the timer may stop on the no-arrow frame.
    ''' </summary>
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36 '   change icon picture

    End Sub

    ''' <summary>
    ''' While recording runs, each tick alternates the scan icon between the red frame and the frame
    ''' without the circle.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.record8red  '   change icon picture at double speed
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle   '   change icon picture at double speed
        End If
        recordicon = Not recordicon
    End Sub

    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red ' change icon picture
    End Sub

    ''' <summary>
    ''' Resets the scan icon to record8 even during recording; the next Timer4 tick replaces it with
    ''' a blink frame again.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8 ' change icon picture
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Changes the colour only from Black to Blue and back again, so any other colour given to this
    ''' button is left unchanged when the pointer passes over it.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then ToolStripButton1WorkingLoad.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then ToolStripButton1WorkingLoad.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButtonHelp_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.MouseEnter
        ToolStripButtonHelp.Image = My.Resources.question3blue
    End Sub

    Private Sub ToolStripButtonHelp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHelp.MouseLeave
        ToolStripButtonHelp.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    ''' <summary>
    ''' Alternates the warning icon between its upright and rotated frames on each tick, using sync
    ''' to choose the frame.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            ToolStripWarning.Image = My.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub

    ''' <summary>
    ''' VisibleChanged fires when the warning is shown and when it is hidden, so the 200 ms blink
    ''' timer is enabled in both cases, and this handler never disables it.
    ''' </summary>
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows the blue floppy image on hover; MouseLeave puts back floppy1.
    ''' </summary>
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub


End Class
