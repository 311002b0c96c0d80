' Handles the form's toolbar and fills the configuration editor. Hover handlers swap button images
' or text colours. The write and read buttons blink instead: a 200 ms timer flips a flag and
' alternates two images until the pointer leaves. File load reads the XML into DM600_config and
' then copies it into the editor, while file save copies the editor into the config before writing
' the XML. write_DM670PM_config_to_editor is guarded by the shared loading flag, returns False on
' success and True when skipped or failed, and on any runtime error shows a message and closes the
' USB port.
Imports System.Management
Imports SysaRex.Smart_Display_comms
Imports System.Threading
Imports System.Windows.forms.MessageBox
Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Hover highlight: shows the red power image while the pointer is over the button, and the
   ''' MouseLeave handler below restores the normal image.
   ''' </summary>
   Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
         ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
      ToolStripButton1.Image = My.Resources.power26
    End Sub

   
    ''' <summary>
    ''' Runs every 200 ms only while the pointer is over the write button, alternating the arrow and
    ''' no-arrow images. writeicon is not reset on leave, so the next hover starts from whichever
    ''' image the last tick left pending.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon Then
         ToolStripButtonWrite.Image = My.Resources.download61_blue
      Else
         ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
      End If
      writeicon = Not writeicon

    End Sub

    ''' <summary>
    ''' Starts the blink by enabling Timer2. The first tick comes one interval after entry, so the
    ''' static image stays up for the first 200 ms.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
      Timer2.Enabled = True
      Timer2.Interval = 200

    End Sub

    ''' <summary>
    ''' Stops the blink and puts back the plain image, because the last tick may have left either
    ''' blue variant showing.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
      Timer2.Enabled = False
      ToolStripButtonWrite.Image = My.Resources.download61
    End Sub

   ''' <summary>
   ''' Same blink scheme as Timer2, driven by readicon, but the two alternating images are the
   ''' no-arrow blue icon and the plain upload icon.
   ''' </summary>
   Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
      If readicon Then
         ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
      Else
         ToolStripButtonRead.Image = My.Resources.upload36
      End If
      readicon = Not readicon
   End Sub

   ''' <summary>
   ''' Enables Timer3 so the read button blinks for as long as the pointer stays over it.
   ''' </summary>
   Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
      Timer3.Enabled = True
      Timer3.Interval = 200
   End Sub

   ''' <summary>
   ''' Disabling the timer first stops a tick from overwriting the restored plain image.
   ''' </summary>
   Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
      Timer3.Enabled = False
      ToolStripButtonRead.Image = My.Resources.upload36

   End Sub



    ''' <summary>
    ''' Text buttons are highlighted by colour rather than by image: blue on hover, black on leave.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue
    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Turns the text blue only when it is currently black, so any other colour this button holds
    ''' is left alone on hover.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else

        End If
    End Sub

    ''' <summary>
    ''' Mirror of the MouseEnter test: the text goes back to black only from blue, so a colour set
    ''' elsewhere survives the pointer leaving.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else

        End If
    End Sub


   ''' <summary>
   ''' Help icon swaps to its blue variant on hover and back on leave.
   ''' </summary>
   Private Sub Help_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
      Help.Image = My.Resources.question3blue
   End Sub

   Private Sub Help_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
      Help.Image = My.Resources.question3
   End Sub

   ''' <summary>
   ''' Read-process button shows its red image while hovered.
   ''' </summary>
   Private Sub READPROCESS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
      READPROCESS.Image = My.Resources.teacherreading_red
   End Sub

   Private Sub READPROCESS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
      READPROCESS.Image = My.Resources.teacherreading
   End Sub

   ''' <summary>
   ''' Alternates two sync images every tick, so the warning icon appears to rotate. The sync flag
   ''' decides which image comes next.
   ''' </summary>
   Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
      If sync Then ToolStripWarning.Image = My.Resources.synchronization5_red Else ToolStripWarning.Image = My.Resources.synchronization5_red_90
      sync = Not sync
   End Sub

   ''' <summary>
   ''' Any change of the warning's visibility, whether it is shown or hidden, sets the 200 ms
   ''' interval and starts the Timer5 animation.
   ''' </summary>
   Private Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
      Timer5.Interval = 200
      Timer5.Enabled = True
   End Sub

   ''' <summary>
   ''' Order matters: the XML is read into DM600_config first, and only then does
   ''' write_DM670PM_config_to_editor copy it into the controls. The warning icon is then shown and
   ''' Timer1 resumes.
   ''' </summary>
   Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
      ' pause reading timer
      Timer1.Enabled = False
      Me.Cursor = Cursors.WaitCursor
      get_DM670PM_xml(False, Customise.DM670PM_MODEL)
      write_DM670PM_config_to_editor()
      Me.Cursor = Cursors.Default
      ToolStripWarning.Visible = True
      Timer1.Enabled = True
   End Sub

   ''' <summary>
   ''' Reverse order to loading: the editor's current values are written into the config before
   ''' Save_DM670PM_Xml runs, so the file holds what the user sees.
   ''' </summary>
   Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
      Me.Cursor = Cursors.WaitCursor
      write_editor_into_DM670PM_config()

      Save_DM670PM_Xml(False, Customise.DM670PM_MODEL)
      Me.Cursor = Cursors.Default
      ToolStripWarning.Visible = True
   End Sub

   ''' <summary>
   ''' Save button hover swaps to the blue floppy image, and the MouseLeave handler restores it.
   ''' </summary>
   Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
      ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
   End Sub

   Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
      ToolStripButtonFileSave.Image = My.Resources.floppy1
   End Sub

    ''' <summary>
    ''' Copies every DM600_config field into the editor controls and derived form fields. Returns
    ''' False after a full fill. Returns True if loading was already set or a runtime error
    ''' occurred, and in both cases loading is left False.
    ''' </summary>
    Private Function write_DM670PM_config_to_editor() As Boolean
        ' Any runtime error below jumps to skip. For example, a SelectedIndex outside a combo's
        ' item count throws, so an out-of-range config index sends control to the error path.
        On Error GoTo skip
        ' loading stays True while controls are filled. This lets change handlers that read
        ' loading tell a programmatic fill apart from a user edit.
        If Not (loading) Then
            loading = True

            ' fp(46) is the area in square metres. The other units are derived from it: for 0.0025
            ' m², that gives 25.000 cm², 2500.0 mm² and 0.0025 × 1550.0031 = 3.875 in².
            force_scale_factor = DM600_config.fp(45)
            sq_m.Value = DM600_config.fp(46)
            sq_cm.Value = Format(DM600_config.fp(46) * 10000, "0.000")
            sq_mm.Value = Format(DM600_config.fp(46) * 1000000, "0.0")
            sq_in.Value = Format(Convert.ToDouble(DM600_config.fp(46)) * 1550.0031000062#, "0.000")
            ' The model number is stored in TX_model_int immediately before decode_TX_Model is
            ' called, and that call takes no arguments.
            TX_model_int = DM600_config.int(15)
            decode_TX_Model()

            ' display variables
            If DM600_config.int(1) = 1 Then
                PresetInput.Checked = True
            Else
                PresetInput.Checked = False
            End If
            ' int(0) selects the display variable, and int(1) = 1 means preset input mode.
            DisplayVariables.SelectedIndex = DM600_config.int(0)

            ' Preset mode shows the preset pressure panel and hides the transducer panel. Any
            ' other value does the opposite.
            If DM600_config.int(1) = 1 Then
                PresetInput.Checked = True
                PanelPresetPressure.Visible = True
                TransducerPanel.Visible = False
            Else
                PresetInput.Checked = False
                PanelPresetPressure.Visible = False
                TransducerPanel.Visible = True
            End If

            ' Unit indexes above 19 are treated as force units: the label reads "Force Range:-"
            ' and the area panel is shown. Indexes 0 to 19 are pressure units.
            cboSelectUnits.SelectedIndex = DM600_config.int(2)
            If DM600_config.int(2) > 19 Then
                range_type.Text = "Force Range:-"
                Panel_area.Visible = True
            Else
                range_type.Text = "Pressure Range:-"
                Panel_area.Visible = False
            End If

            ' The update rate is set before InputRangedValuesFromSensor is called.
            cboUpdateRate.SelectedIndex = DM600_config.int(3)
            InputRangedValuesFromSensor()

            ' int(4) is tested as a Boolean, so any non-zero value checks advanced mode.
            ' CheckForAdvanced then runs with the box already set.
            If DM600_config.int(4) Then
                AdvancedModeCheckBox.Checked = True
            Else
                AdvancedModeCheckBox.Checked = False
            End If
            CheckForAdvanced()

            ' int(5) picks one of four radio buttons: 0 max/min/avg/date, 1 max/min, 2 offset (the
            ' only case that shows the offset panel), 3 buttons off. Any other value checks none
            ' of them and leaves the offset panel unchanged.
            If DM600_config.int(5) = 0 Then
                MaxMinAvgDate.Checked = True
                PanelPresetOffset.Visible = False
            Else
                If DM600_config.int(5) = 1 Then
                    MaxMin.Checked = True
                    PanelPresetOffset.Visible = False
                Else
                    If DM600_config.int(5) = 2 Then
                        SelectOffset.Checked = True
                        PanelPresetOffset.Visible = True
                    Else
                        If DM600_config.int(5) = 3 Then
                            max_buttons_off.Checked = True
                            PanelPresetOffset.Visible = False
                        End If
                    End If
                End If
            End If
            ' Relay A and B actions are combo indexes taken from int(6) and int(7).
            cboRelayA_Action.SelectedIndex = DM600_config.int(6)
            cboRelayB_Action.SelectedIndex = DM600_config.int(7)

            ' The temperature unit string is read back from the selected item's text, so it always
            ' matches what the combo shows.
            temperatureunits.SelectedIndex = DM600_config.int(8)
            temperature_units_string = temperatureunits.SelectedItem.ToString

            ' int(9) = 1 turns on user correction and shows its panel.
            If DM600_config.int(9) = 1 Then
                UserCorrection.Checked = True
                PanelCorrect.Visible = True
            Else
                UserCorrection.Checked = False
                PanelCorrect.Visible = False
            End If

            ' Both scale bounds are loaded before the Select below, so the range check uses this
            ' config's values.
            cboDecimalPlaces.SelectedIndex = DM600_config.int(10)
            scale_min_PV = DM600_config.floats(2)
            scale_max_PV = DM600_config.floats(3)
            ' set now
            Me.DisplayRange.ForeColor = Color.Blue
            ' Each case sets the limit pair, default and format string that the rest of the form
            ' uses for the chosen decimal places. Values of 5 and above all fall into Case Else.
            Select Case DM600_config.int(10)
                Case Is = 0
                    ' Each decimal-place setting allows six digits on the meter. For example, two
                    ' places limit the range to -9999.99 to 9999.99. At this point scale_min_PV
                    ' and scale_max_PV already hold floats(2) and floats(3) from this config.
                    If scale_max_PV > 999999 Or scale_min_PV > 999999 Or scale_min_PV < -999999 Or scale_max_PV < -999999 Then
                        Me.DisplayRange.Text = "Range too large"
                        DisplayRange.ForeColor = Color.Red
                    Else
                        Me.DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0") & " to " & Format(scale_max_PV, "#####0") & ")  " & pressure_units_string
                    End If

                    ' These limits are set whether or not the configured range fits.
                    min_display_value = -999999
                    max_display_value = 999999

                    display_default = 10000           ' wait for users first adjust as may be mV or volts etc
                    display_format_string = "n0"
                    PanelNullDigits.Visible = True

                Case Is = 1
                    ' With one place, 150000 fails the test and 99999.9 passes.
                    If Convert.ToDouble(scale_max_PV) > 99999.9 Or Convert.ToDouble(scale_min_PV) > 99999.9 Or Convert.ToDouble(scale_min_PV) < -99999.9 Or Convert.ToDouble(scale_max_PV) < -99999.9 Then
                        Me.DisplayRange.Text = "Range too large"
                        DisplayRange.ForeColor = Color.Red
                    Else
                        Me.DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.0") & " to " & Format(scale_max_PV, "#####0.0") & ")  " & pressure_units_string
                    End If

                    min_display_value = -99999.9D
                    max_display_value = 99999.9D
                    display_default = 1000
                    display_format_string = "N1"
                    PanelNullDigits.Visible = True

                Case Is = 2
                    If Convert.ToDouble(scale_max_PV) > 9999.99 Or Convert.ToDouble(scale_min_PV) > 9999.99 Or Convert.ToDouble(scale_min_PV) < -9999.99 Or Convert.ToDouble(scale_max_PV) < -9999.99 Then
                        Me.DisplayRange.Text = "Range too large"
                        DisplayRange.ForeColor = Color.Red
                    Else
                        Me.DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.00") & " to " & Format(scale_max_PV, "#####0.00") & ")  " & pressure_units_string
                    End If

                    min_display_value = -9999.99D
                    max_display_value = 9999.99D
                    display_default = 100
                    display_format_string = "N2"
                    PanelNullDigits.Visible = True

                Case Is = 3
                    If Convert.ToDouble(scale_max_PV) > 999.999 Or Convert.ToDouble(scale_min_PV) > 999.999 Or Convert.ToDouble(scale_min_PV) < -999.999 Or Convert.ToDouble(scale_max_PV) < -999.999 Then
                        Me.DisplayRange.Text = "Range too large"
                        DisplayRange.ForeColor = Color.Red
                    Else
                        Me.DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.000") & " to " & Format(scale_max_PV, "#####0.000") & ")  " & pressure_units_string
                    End If

                    min_display_value = -999.999D
                    max_display_value = 999.999D
                    display_default = 100
                    display_format_string = "N3"
                    PanelNullDigits.Visible = True

                Case Is = 4
                    If Convert.ToDouble(scale_max_PV) > 99.9999 Or Convert.ToDouble(scale_min_PV) > 99.9999 Or Convert.ToDouble(scale_min_PV) < -99.9999 Or Convert.ToDouble(scale_max_PV) < -99.9999 Then
                        Me.DisplayRange.Text = "Range too large"
                        DisplayRange.ForeColor = Color.Red
                    Else
                        Me.DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.0000") & " to " & Format(scale_max_PV, "#####0.0000") & ")  " & pressure_units_string
                    End If

                    min_display_value = -99.9999D
                    max_display_value = 99.9999D
                    display_default = 10
                    display_format_string = "N4"
                    PanelNullDigits.Visible = True

                Case Else
                    ' Case Else uses five places, and the limit of ±9.99999 is checked the same
                    ' way as in the cases above.
                    If Convert.ToDouble(scale_max_PV) > 9.99999 Or Convert.ToDouble(scale_min_PV) > 9.99999 Or Convert.ToDouble(scale_min_PV) < -9.99999 Or Convert.ToDouble(scale_max_PV) < -9.99999 Then
                        Me.DisplayRange.Text = "Range too large"
                        DisplayRange.ForeColor = Color.Red
                    Else
                        Me.DisplayRange.Text = "Display range (" & Format(scale_min_PV, "#####0.00000") & " to " & Format(scale_max_PV, "#####0.00000") & ")  " & pressure_units_string
                    End If
                    min_display_value = -9.99999D
                    max_display_value = 9.99999D
                    display_default = 1
                    display_format_string = "N5"
                    PanelNullDigits.Visible = True

            End Select

            ' Both grids are redrawn now, while loading is still True.
            Draw_X_Y_Grid_Profile()
            Draw_X_Y_Grid_Sections()

            ' int(11) is a bit field: bit value 2 drives the alert message box and bit value 1
            ' drives the trip alert, independently. A value of 3 checks both.
            If (DM600_config.int(11) And 2) Then
                AlertMessageCheckBox.Checked = True
            Else
                AlertMessageCheckBox.Checked = False
            End If
            If (DM600_config.int(11) And 1) Then
                TripAlert.Checked = True
            Else
                TripAlert.Checked = False
            End If

            ' Bits in int(12) are tested from 4 down to 1, and the first match wins: 6 gives index
            ' 1, 3 gives index 2, and 0 gives index 0.
            If (DM600_config.int(12) And 4) Then
                ComboBoxNullDigits.SelectedIndex = 1
            Else
                If (DM600_config.int(12) And 2) Then
                    ComboBoxNullDigits.SelectedIndex = 2
                Else
                    If (DM600_config.int(12) And 1) Then
                        ComboBoxNullDigits.SelectedIndex = 3
                    Else
                        ComboBoxNullDigits.SelectedIndex = 0
                    End If
                End If
            End If

            ' int(13) is mapped from exact values to combo positions: 10, 20, 30, 60, 120, 300,
            ' 600, 1800 and 3600 give indexes 0 to 8. For example, 300 gives 5, and any value not
            ' listed, such as 45, gives index 9.
            If DM600_config.int(13) = 10 Then
                cboAvgLogUpdateRate.SelectedIndex = 0
            Else
                If DM600_config.int(13) = 20 Then
                    cboAvgLogUpdateRate.SelectedIndex = 1
                Else
                    If DM600_config.int(13) = 30 Then
                        cboAvgLogUpdateRate.SelectedIndex = 2
                    Else
                        If DM600_config.int(13) = 60 Then
                            cboAvgLogUpdateRate.SelectedIndex = 3
                        Else
                            If DM600_config.int(13) = 120 Then
                                cboAvgLogUpdateRate.SelectedIndex = 4
                            Else
                                If DM600_config.int(13) = 300 Then
                                    cboAvgLogUpdateRate.SelectedIndex = 5
                                Else
                                    If DM600_config.int(13) = 600 Then
                                        cboAvgLogUpdateRate.SelectedIndex = 6
                                    Else
                                        If DM600_config.int(13) = 1800 Then
                                            cboAvgLogUpdateRate.SelectedIndex = 7
                                        Else
                                            If DM600_config.int(13) = 3600 Then
                                                cboAvgLogUpdateRate.SelectedIndex = 8
                                            Else
                                                cboAvgLogUpdateRate.SelectedIndex = 9
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' int(14) = 1 checks the relay button, 0 checks relay-on-timestamp, and every other
            ' value checks the relay-off button.
            If DM600_config.int(14) = 1 Then
                Relay_button.Checked = True
            Else
                If DM600_config.int(14) = 0 Then
                    Relay_on_timestamp.Checked = True
                Else
                    Relay_button_off.Checked = True
                End If
            End If

            ' floats(0) and floats(1) are the low and high ends of the bar scale, shown to three
            ' places.
            scale_min_BAR = DM600_config.floats(0)
            loScaleBar.Text = Format(scale_min_BAR, "0.000")

            scale_max_BAR = DM600_config.floats(1)
            hiScaleBar.Text = Format(scale_max_BAR, "0.000")

            ' floats(2) and floats(3) are read into scale_min_PV and scale_max_PV again here and
            ' below. The duplicate reads keep the same values.
            scale_min_PV = DM600_config.floats(2)
            lo_display.Value = Format(scale_min_PV, "0.000")

            scale_max_PV = DM600_config.floats(3)
            High_display.Value = Format(scale_max_PV, "0.000")

            ' floats(4) to floats(11) hold relay A and relay B settings in the same order: set
            ' point, dead band, low band, high band.
            SetPoint_A.Value = DM600_config.floats(4)
            DeadBandA.Value = DM600_config.floats(5)
            LowBandA.Value = DM600_config.floats(6)
            HighBandA.Value = DM600_config.floats(7)
            SetPoint_B.Value = DM600_config.floats(8)
            DeadBandB.Value = DM600_config.floats(9)
            LowBandB.Value = DM600_config.floats(10)
            HighBandB.Value = DM600_config.floats(11)
            NoAvgReadings.Value = DM600_config.floats(12)
            ' floats(13) and floats(14) are the transducer range in bar, used for the TX Range
            ' label at the end.
            TX_min_BAR = DM600_config.floats(13)
            TX_max_BAR = DM600_config.floats(14)
            PresetValue.Value = DM600_config.floats(15)

            ' Element 0 of each relay message array fills that relay's "on" combo, and element 1
            ' fills its "off" combo.
            ComboBoxrelaymessage_on_A.SelectedIndex = DM600_config.relay_message_on_A(0)
            ComboBoxrelaymessage_off_A.SelectedIndex = DM600_config.relay_message_on_A(1)

            ComboBoxrelaymessage_on_B.SelectedIndex = DM600_config.relay_message_on_B(0)
            ComboBoxrelaymessage_off_B.SelectedIndex = DM600_config.relay_message_on_B(1)

            PV_low = DM600_config.floats(2)
            PV_high = DM600_config.floats(3)
            RelayA_title.Text = DM600_config.relay_A_title
            RelayB_title.Text = DM600_config.relay_b_title

            ' TrimEnd strips trailing blanks from the title, so "bar   " becomes "bar" before it
            ' is copied to every units label and to the log unit string.
            pressure_units_string = DM600_config.title
            pressure_units_string = pressure_units_string.TrimEnd


            PV_units.Text = pressure_units_string
            stdPressure_units.Text = pressure_units_string

            Smart_Display_comms.smart_display_tag_manifest.log_unit_string = PV_units.Text
            lblOut1ProcessUnits.Text = PV_units.Text
            lblOut2ProcessUnits.Text = PV_units.Text
            LabelRangeHeader.Text = "Range :- " & PV_units.Text

            ' Unit index 0 switches to the user-set X-Y scale: the standard range panel is hidden
            ' and the X-Y panels are shown. config_input_byte(3) = 1 then also shows the segment
            ' panel and profile grid.
            If DM600_config.int(2) = 0 Then
                PanelstdDisplayRange.Visible = False
                SetX_Y.Checked = True
                panelUserSetScale.Visible = True
                PanelXY.Visible = True
                If DM600_config.config_input_byte(3) = 1 Then
                    ' loading is set True around the checkbox change so that its handler can treat
                    ' it as programmatic, and it is set False straight after.
                    loading = True

                    SetX_Y.Checked = True

                    loading = False
                    PanelSegments.Visible = True
                    DataGridProfile.Visible = True

                Else
                    loading = True
                    SetX_Y.Checked = False
                    loading = False
                    PanelSegments.Visible = False
                    DataGridProfile.Visible = False

                End If
            Else
                PanelstdDisplayRange.Visible = True
                SetX_Y.Checked = False
                PanelSegments.Visible = False
                PanelXY.Visible = False
                DataGridProfile.Visible = False
                panelUserSetScale.Visible = False
                PanelXY.Visible = False
            End If

            ' config_input_float(0) to (3) give the profile's process range and its output range.
            profile_min_PV = DM600_config.config_input_float(0)
            profile_max_PV = DM600_config.config_input_float(1)
            profile_out_min = DM600_config.config_input_float(2)
            profile_out_max = DM600_config.config_input_float(3)

            scale_min_PV = DM600_config.floats(2)
            scale_max_PV = DM600_config.floats(3)

            ' The segment count comes from config_input_byte(2), and the min and max labels show
            ' the PV scale to five places.
            segments.Value = DM600_config.config_input_byte(2)
            min_unit_pressure.Text = Format(scale_min_PV, "0.00000")
            max_unit_pressure.Text = Format(scale_max_PV, "0.00000")

            ' The offset set point comes from fp(47).
            offset_setpoint_value.Value = DM600_config.fp(47)

            ToolStripWarning.Visible = True
        Else
            ' if on exit early we need to set loading false
            write_DM670PM_config_to_editor = True
            loading = False

            Exit Function
        End If
        ' Only reached after a full fill, because the early-exit branch leaves the function above.
        NumberCalPoint.Value = DM6x0PM_CORRECTION.segments_correction
        ' loading is cleared before the final redraws and the range sort.
        loading = False
        Draw_X_Y_Grid_Sections()
        Draw_X_Y_Grid1()
        Draw_X_Y_Grid_Profile()
        ' For example, a TX range of 0 to 10 reads "TX Range 0.000 To 10.000 bar".
        TX_Pressure_Range.Text = "TX Range " & Format(TX_min_BAR, "0.000") & " To " & Format(TX_max_BAR, "0.000") & " bar"
        Display_PressureRange.Text = "Display Range " & Format(scale_min_PV, "0.000") & " To " & Format(scale_max_PV, "0.000") & " " & pressure_units_string
        ' A return of False means the editor was filled. The range sort and advanced messaging
        ' setup run after that, with the final values already in the controls.
        write_DM670PM_config_to_editor = False
        SortRangedValues(1)
        SetAdvancedMessaging()
        Exit Function
skip:
        ' Error path: shows a message, closes the USB port, returns True and calls
        ' check_range_config. Clearing loading last stops the flag from blocking the next fill.
        MessageBox.Show("Error  reading config")
        USB_FTDI.Close_Port()
        write_DM670PM_config_to_editor = True
        check_range_config()

        loading = False
    End Function

End Class
