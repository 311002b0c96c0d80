' DM645LP and DM645TM: the screens on the simulated NFC reader (stubs/NfcReader.vb) with a DM645 tag on it.
Partial Public Class DisplayTests

    ''' <summary>Starts the simulated reader with the model's tag on it (as SYSAREX_NFC does), opens the screen from
    ''' its Welcome menu item, waits for the tag's first read and runs act; the reader is unplugged after.</summary>
    Private Shared Sub OnNfc(Of T As Form)(ByVal model As String, ByVal act As Action(Of T, Dm645Tag))
        ' The reader is started before the Try, so a failing Start never reaches the Finally's
        ' Stop; once started, the Finally stops it even when an assertion inside act fails, and
        ' the next test opens its own reader.
        NfcReader.Start(model)
        Try
            ' Any model other than "DM645LP" opens DM645TM's menu item; the CType gives both
            ' branches of the If the common type ToolStripItem.
            Dim item As ToolStripItem = If(model = "DM645LP", CType(SysaRex.My.MyProject.Forms.Welcome.DM645LP, ToolStripItem), SysaRex.My.MyProject.Forms.Welcome.DM645TM)
            ' OnScreen gets two parts: the click that opens the screen, and the body to run on
            ' that screen as type T.
            StartTests.OnScreen(Of T)(Sub() item.PerformClick(),
                                      Sub(screen)
                                          ' Waiting only for "Device detected" is not enough,
                                          ' because the status can change before the read fills
                                          ' the labels; the non-empty Shown text proves the tag's
                                          ' values arrived, and 10000 is the limit handed to Pump.
                                          Assert.True(StartTests.Pump(Function() Status(screen, "ToolStripStatusLinked") = "Device detected" AndAlso Shown(screen) <> "", 10000), "tag not read")
                                          ' act gets the stub's own tag, so tests compare what the
                                          ' screen shows against the tag's bytes.
                                          act(screen, NfcReader.Tag)
                                      End Sub)
        Finally
            NfcReader.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Only the form's top-level controls are searched; a form with no StatusStrip there makes
    ''' First throw, and an unknown item name gives Nothing, so reading Text fails.
    ''' </summary>
    Private Shared Function Status(ByVal screen As Form, ByVal name As String) As String
        Return screen.Controls.OfType(Of StatusStrip)().First().Items(name).Text
    End Function

    ''' <summary>What the screen shows of the tag: DM645LP the loop current, DM645TM the tag number.</summary>
    Private Shared Function Shown(ByVal screen As Form) As String
        ' Any form that is not DM645LP is cast to DM645TM, so another form type would throw
        ' InvalidCastException.
        Return If(TypeOf screen Is DM645LP, CType(screen, DM645LP).mA_reading.Text, CType(screen, DM645TM).lblDeviceTag.Text)
    End Function

    ''' <summary>
    ''' Runs once per model, so one check body covers both screens.
    ''' </summary>
    <Theory>
    <InlineData("DM645LP")>
    <InlineData("DM645TM")>
    Public Sub DM645_reader_connects_and_the_tag_is_read_on_contact(ByVal model As String)
        ' Typed on Form so one lambda serves both generic calls; Shown dispatches on the form's
        ' real type.
        Dim check As Action(Of Form, Dm645Tag) =
            Sub(screen, tag)
                Assert.Equal(NfcReader.PortName & " Connected", Status(screen, "toolStripStatusConnectionLabel"))
                Assert.Equal(NfcReader.Firmware, Status(screen, "ToolStripStatusSoftwareVersion"))
                If model = "DM645LP" Then
                    ' Both sides go through the same CDec and "#000.000" format, so the comparison
                    ' is exact; for example 4.5 becomes "004.500".
                    Assert.Equal(Format(CDec(tag.Single(204)), "#000.000"), Shown(screen))
                    Assert.Equal(Format(CDec(tag.Single(208)), "#000.000"), CType(screen, DM645LP).Display_PV.Text)
                Else
                    ' "SIM-TAG-02" has 10 characters, so the label must hold it followed by 14
                    ' spaces to make 24.
                    Assert.Equal("SIM-TAG-02".PadRight(24), Shown(screen))
                    Assert.Equal("1 Minutes", CType(screen, DM645TM).lblDeviceLogRate.Text)
                End If
            End Sub
        ' The type argument has to match the screen the menu item opens, which is why each model
        ' gets its own call.
        If model = "DM645LP" Then OnNfc(Of DM645LP)(model, check) Else OnNfc(Of DM645TM)(model, check)
    End Sub

    <Fact>
    Public Sub DM645LP_writes_the_write_panel_to_the_tag()
        OnNfc(Of DM645LP)("DM645LP",
            Sub(screen, tag)
                ' Decimal-places index 2 is the choice that reads back as "0000.00" in ReadDP once
                ' the write has gone through.
                screen.cboDecimalPlaces.SelectedIndex = 2
                screen.CBOSelectUnits.SelectedIndex = 2
                screen.TextBoxCustomUnits.Text = "kPa"
                screen.ProfileOutHi.Value = 250.5D
                screen.ButtonwriteData.PerformClick()
                ' The write completes asynchronously, so Pump waits for both the reply text and
                ' the read-back before the tag is inspected.
                Assert.True(StartTests.Pump(Function() screen.labelWriteReply.Text = "Tag write complete" AndAlso screen.ReadDP.Text = "0000.00"))
                ' Bytes 57 and 58 both hold 2 after the write.
                Assert.Equal({2, 2}, {tag.Data(57), tag.Data(58)})
                Assert.Equal(250.5F, tag.Single(90))
                ' The 6 bytes from 148 hold the custom units padded with spaces, "kPa" plus three
                ' spaces.
                Assert.Equal("kPa   ", Text.Encoding.ASCII.GetString(tag.Data, 148, 6))
                Assert.Equal("Custom", screen.ReadUnits.Text)
                Assert.Equal("kPa", screen.ReadCustomUnits.Text.Trim())
                Assert.Equal("250.5", screen.ReadHighRange.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub DM645LP_copies_the_tag_read_into_the_write_panel()
        OnNfc(Of DM645LP)("DM645LP",
            Sub(screen, tag)
                ' The copy fills the write panel from the values last read from the tag: decimal
                ' index 1, string units index 17 with its panel shown, and a high range of 100.
                screen.ButtonUpdatWritePanel.PerformClick()
                Assert.Equal(1, screen.cboDecimalPlaces.SelectedIndex)
                Assert.Equal(17, screen.CBOStringUnits.SelectedIndex)
                Assert.True(screen.PanelStringUnits.Visible)
                Assert.Equal(100D, screen.ProfileOutHi.Value)
            End Sub)
    End Sub

    ''' <summary>Decimal places reset the range to its default, the units choice shows its panel, custom units
    ''' are cleaned of what the display cannot show.</summary>
    <Fact>
    Public Sub DM645LP_write_panel_rules()
        OnNfc(Of DM645LP)("DM645LP",
            Sub(screen, tag)
                ' Choosing four decimal places resets the range to 0 to 10 and caps the high value
                ' at 90.
                screen.cboDecimalPlaces.SelectedIndex = 4
                Assert.Equal("Display Full range (-99.9999 to 99.9999)", screen.DisplayRange.Text)
                Assert.Equal({0D, 10D}, {screen.ProfileOutLo.Value, screen.ProfileOutHi.Value})
                Assert.Equal(90D, screen.ProfileOutHi.Maximum)
                screen.CBOSelectUnits.SelectedIndex = 0
                Assert.True(screen.PanelFixedUnits.Visible)
                Assert.False(screen.PanelCustomUnits.Visible)
                ' Units index 3 shows none of the three unit panels.
                screen.CBOSelectUnits.SelectedIndex = 3
                Assert.False(screen.PanelFixedUnits.Visible Or screen.PanelStringUnits.Visible Or screen.PanelCustomUnits.Visible)
                ' The text change alone stores the cleaned units in NfcLink.DeviceData, with no
                ' write needed: "/" and "^" each become a space.
                screen.TextBoxCustomUnits.Text = "kg/m^3"
                Assert.Equal("kg m 3", NfcLink.DeviceData.config_string_2)
                ' Saving to the memory slot must keep the cleaned text rather than the typed text.
                screen.ToolStripButton1WorkingSave.PerformClick()
                Assert.Equal("kg m 3", NfcLink.DeviceData.config_string_2)
            End Sub)
    End Sub

    <Fact>
    Public Sub DM645LP_calibrates_4_and_20_mA_behind_the_calibration_gate()
        ' The first session checks that the Calibration button stays hidden while CALIBRATION_ON
        ' is off.
        OnNfc(Of DM645LP)("DM645LP", Sub(screen, tag) Assert.False(screen.Calibration.Visible))
        ' The flag is set before the second screen opens, and the Finally clears it so later tests
        ' run with it off.
        Customise.CALIBRATION_ON = True
        Try
            OnNfc(Of DM645LP)("DM645LP",
                Sub(screen, tag)
                    screen.Calibration.PerformClick()
                    Assert.True(screen.PanelCal.Visible)
                    ' Find searches all children because the calibration boxes sit inside panels;
                    ' indexing (0) throws if the name is missing.
                    Dim cal0 As Control = screen.Controls.Find("Cal_float_0", True)(0), cal1 As Control = screen.Controls.Find("Cal_float_1", True)(0)
                    Assert.Equal("004.000", cal0.Text)
                    screen.ButtonCal4mA.PerformClick()
                    ' The point counts as taken only once the tag's float at 172 has moved off 4
                    ' and the box shows that new value; 176 plays the same role for 20 mA.
                    Assert.True(StartTests.Pump(Function() tag.Single(172) <> 4 AndAlso cal0.Text = Format(CDec(tag.Single(172)), "#000.000")))
                    screen.ButtonCal20mA.PerformClick()
                    Assert.True(StartTests.Pump(Function() tag.Single(176) <> 20 AndAlso cal1.Text = Format(CDec(tag.Single(176)), "#000.000")))
                    screen.ExitCal.PerformClick()
                    Assert.False(screen.PanelCal.Visible)
                End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    <Fact>
    Public Sub DM645LP_memory_slot_keeps_the_write_panel()
        OnNfc(Of DM645LP)("DM645LP",
            Sub(screen, tag)
                ' The values set here differ from those set after the save, so the load can be
                ' seen to restore each one.
                screen.cboDecimalPlaces.SelectedIndex = 2
                screen.ProfileOutHi.Value = 500D
                screen.CboFilter.SelectedIndex = 2
                screen.ToolStripButton1WorkingSave.PerformClick()
                screen.cboDecimalPlaces.SelectedIndex = 0
                screen.CboFilter.SelectedIndex = 0
                screen.ToolStripButton1WorkingLoad.PerformClick()
                Assert.Equal({2, 2}, {screen.cboDecimalPlaces.SelectedIndex, screen.CboFilter.SelectedIndex})
                Assert.Equal(500D, screen.ProfileOutHi.Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub DM645LP_configuration_file_saves_and_loads_back()
        ' File.Delete does not throw for a missing file, so each run starts without an old save.
        Dim file As String = "/tmp/dm645lp_test.xml"
        IO.File.Delete(file)
        OnNfc(Of DM645LP)("DM645LP",
            Sub(screen, tag)
                ' Units index 0 selects fixed units, which makes CBOSelectFixedUnits the box that
                ' is saved.
                screen.CBOSelectUnits.SelectedIndex = 0
                screen.CBOSelectFixedUnits.SelectedIndex = 3
                screen.ProfileOutLo.Value = -20D
                StartTests.FileAnswer = file
                screen.ToolStripButtonFileSave.PerformClick()
                Assert.True(IO.File.Exists(file))
                screen.CBOSelectFixedUnits.SelectedIndex = 0
                screen.ProfileOutLo.Value = 0D
                ' FileAnswer is set again before the load's dialog as well.
                StartTests.FileAnswer = file
                screen.ToolStripButtonFileLoad.PerformClick()
                Assert.Equal(3, screen.CBOSelectFixedUnits.SelectedIndex)
                Assert.Equal(-20D, screen.ProfileOutLo.Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub DM645LP_help_and_home()
        OnNfc(Of DM645LP)("DM645LP",
            Sub(screen, tag)
                screen.Help.PerformClick()
                ' Pump runs until the help message box's text appears among the closed boxes.
                Assert.True(StartTests.Pump(Function() StartTests.Closed.Any(Function(c) c.Contains("For additional help"))))
                ' ToolStripButton1 is the home button; afterwards the screen is hidden rather than
                ' disposed, so its Visible can still be read.
                screen.ToolStripButton1.PerformClick()
                Assert.False(screen.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub DM645TM_activates_and_clears_max_min()
        OnNfc(Of DM645TM)("DM645TM",
            Sub(screen, tag)
                screen.ButtonMax.PerformClick()
                Assert.True(StartTests.Pump(Function() tag.MinMaxOn AndAlso screen.lblDeviceMaxReading.Text.StartsWith(FormatNumber(tag.Single(92), 1) & "°C")))
                ' Pump with a condition that is never true simply runs the message loop for 3000
                ' while the simulated readings move.
                StartTests.Pump(Function() False, 3000)
                ' Lifting the tag and putting it back forces a new read, so the minimum label is
                ' filled from fresh data.
                NfcReader.Contact(False)
                NfcReader.Contact(True)
                ' The minimum (float 88) must now be below the maximum (float 92), each label
                ' starting with its value to one decimal and "°C".
                Assert.True(StartTests.Pump(Function() tag.Single(88) < tag.Single(92) AndAlso screen.lblDeviceMinReading.Text.StartsWith(FormatNumber(tag.Single(88), 1) & "°C")))
                screen.ButtonClrMaxMin.PerformClick()
                ' After the clear, min and max are equal again.
                Assert.True(StartTests.Pump(Function() tag.Single(88) = tag.Single(92) AndAlso screen.lblDeviceMinReading.Text.StartsWith(FormatNumber(tag.Single(88), 1) & "°C")))
            End Sub)
    End Sub

    ''' <summary>The maximum reading carries the time of the maximum (tag bytes 136 to 141), the minimum that of
    ''' the minimum (130 to 135).</summary>
    <Fact>
    Public Sub DM645TM_labels_max_and_min_with_their_own_times()
        OnNfc(Of DM645TM)("DM645TM",
            Sub(screen, tag)
                screen.ButtonMax.PerformClick()
                StartTests.Pump(Function() False, 3000)
                NfcReader.Contact(False)
                NfcReader.Contact(True)
                ' at(o) builds the label suffix from six bytes: o to o+2 after "on", and o+3 to
                ' o+5 as the time; bytes {3,2,24,4,5,6} give "@ 04:05:06 on 03/02/24", with the
                ' year unpadded.
                Dim at As Func(Of Integer, String) = Function(o) String.Format("@ {0:00}:{1:00}:{2:00} on {3:00}/{4:00}/{5}", tag.Data(o + 3), tag.Data(o + 4), tag.Data(o + 5), tag.Data(o), tag.Data(o + 1), tag.Data(o + 2))
                ' The two stored times must differ first; otherwise a screen that put the same
                ' time on both labels would also pass.
                Assert.True(StartTests.Pump(Function() Not tag.Data.Skip(130).Take(6).SequenceEqual(tag.Data.Skip(136).Take(6)) AndAlso
                                                screen.lblDeviceMaxReading.Text.EndsWith(at(136)) AndAlso screen.lblDeviceMinReading.Text.EndsWith(at(130))))
            End Sub)
    End Sub

    <Fact>
    Public Sub DM645TM_takes_the_four_calibration_points()
        Customise.CALIBRATION_ON = True
        Try
            OnNfc(Of DM645TM)("DM645TM",
                Sub(screen, tag)
                    ' The array's order maps point 1 to 4 onto tag.Cal(1) to tag.Cal(4).
                    Dim buttons() As Button = {screen.Button1Cal249R, screen.ButtonCal100R, screen.ButtonCal0mV, screen.ButtonCal200mV}
                    For point As Integer = 1 To 4
                        buttons(point - 1).PerformClick()
                        ' Pump runs inside the iteration, so the lambda sees the current point.
                        Assert.True(StartTests.Pump(Function() tag.Cal(point) <> 0), "CAL" & point)
                    Next
                End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    ''' <summary>The tag leaving the reader clears the screen; back on the reader it is read again.</summary>
    <Theory>
    <InlineData("DM645LP")>
    <InlineData("DM645TM")>
    Public Sub DM645_tag_lifted_clears_the_screen(ByVal model As String)
        Dim check As Action(Of Form, Dm645Tag) =
            Sub(screen, tag)
                NfcReader.Contact(False)
                ' Once the tag is lifted, both the status and the shown value must clear; the
                ' second Pump then proves that putting the tag back brings a new read.
                Assert.True(StartTests.Pump(Function() Status(screen, "ToolStripStatusLinked") = "No Device" AndAlso Shown(screen) = ""))
                NfcReader.Contact(True)
                Assert.True(StartTests.Pump(Function() Status(screen, "ToolStripStatusLinked") = "Device detected" AndAlso Shown(screen) <> ""))
            End Sub
        If model = "DM645LP" Then OnNfc(Of DM645LP)(model, check) Else OnNfc(Of DM645TM)(model, check)
    End Sub

    ''' <summary>A tag read left half done (new_tag still 1) is re-armed by NFC_elapse: DM645TM 5 s after its last
    ''' payload, DM645LP when it opens, so its first read starts afresh.</summary>
    <Fact>
    Public Sub DM645_half_done_tag_read_is_rearmed()
        OnNfc(Of DM645TM)("DM645TM",
            Sub(screen, tag)
                ' Setting new_tag to 1 mimics a read left half done; the limit of 7000 covers the
                ' 5 s re-arm with some margin.
                NfcLink.new_tag = 1
                Assert.True(StartTests.Pump(Function() NfcLink.new_tag = 0, 7000))
            End Sub)
        ' Set before the DM645LP screen opens; OnNfc has already waited for the first read, so
        ' Display_PV can be checked without Pump.
        NfcLink.new_tag = 1
        OnNfc(Of DM645LP)("DM645LP", Sub(screen, tag) Assert.Equal(Format(CDec(tag.Single(208)), "#000.000"), screen.Display_PV.Text))
    End Sub

    ''' <summary>DM650TM: a message box takes letters and spaces and drops a semicolon.</summary>
    <Fact>
    Public Sub DM650TM_message_box_drops_a_bad_character()
        OnDisplay("DM650TM", Sub(s)
                                 Dim press = Function(c As Char)
                                                 Dim e As New KeyPressEventArgs(c)
                                                 ' Calls the protected Control.OnKeyPress by
                                                 ' reflection, so the box's KeyPress handlers run
                                                 ' directly; Handled set to True means the key was
                                                 ' dropped.
                                                 GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Item(s, "TextBoxmessage0"), {e})
                                                 Return e.Handled
                                             End Function
                                 Assert.True(press(";"c))
                                 Assert.False(press("a"c))
                                 Assert.False(press(" "c))
                             End Sub)
    End Sub

    ''' <summary>Pa on a 0 to 20 bar transducer is too large a range to show: the units go back to bar, the title and
    ''' the range with them.</summary>
    <Theory>
    <InlineData("DM650PM")>
    <InlineData("DM670PM")>
    Public Sub Pa_too_large_for_the_range_goes_back_to_bar(ByVal screen As String)
        OnDisplay(screen, Sub(s)
                              ' 56 bytes past 53484 is config float 14 at four bytes per float,
                              ' and it is set to 20 before Read brings it in; fresh gives a new
                              ' unit, so no earlier test's memory applies.
                              SetDeviceFloat(53484 + 56, 20)
                              Click(s, "ToolStripButtonRead")
                              ' Index 5 is Pa, which is too large for this range, so a message box
                              ' appears and the units go back.
                              Item(s, "cboSelectUnits").SelectedIndex = 5
                              Assert.Contains(StartTests.Closed, Function(c) c.Contains("Range too large"))
                              Assert.Equal("bar", Smart_Display_comms.DM600_config.title.Trim())
                              Assert.Equal(20D, CDec(Smart_Display_comms.DM600_config.floats(3)))
                          End Sub, fresh:=True)
    End Sub

    ''' <summary>Units with a sign the display cannot show go to it cleaned, as the units box stores them.</summary>
    <Theory>
    <InlineData("DM650LP", "PV_Units", 53644 + 234)>
    <InlineData("DM650VI", "PV_Units", 53644 + 234)>
    <InlineData("DM650RT", "PV_Units", 53644 + 234)>
    <InlineData("DM650RT", "TotalUnits", 53644 + 240)>
    Public Sub Units_are_written_cleaned(ByVal screen As String, ByVal box As String, ByVal address As Integer)
        OnDisplay(screen, Sub(s)
                              ' "^" cannot be shown and becomes a space, so the six bytes at
                              ' address must contain "kg h".
                              Item(s, box).Text = "kg^h"
                              Click(s, "ToolStripButtonWrite")
                              Assert.Contains("kg h", Text.Encoding.ASCII.GetString(SimDevice.Memory, address, 6))
                          End Sub)
    End Sub

    ''' <summary>Relay A: a low band set above the high band swaps with it, and both go to the configuration.</summary>
    <Theory>
    <InlineData("DM670PM", "LowBandA", "HighBandA")>
    <InlineData("DM670TM", "LowBand_A", "HighBand_A")>
    <InlineData("DM650LP", "LowBand", "HighBand")>
    <InlineData("DM650HM", "LowBand_A", "HighBand_A")>
    Public Sub Low_band_above_the_high_band_keeps_both(ByVal screen As String, ByVal low As String, ByVal high As String)
        OnDisplay(screen, Sub(s)
                              ' Low 10 and high 20 are valid; raising low to 30 puts it above
                              ' high, so the two swap, leaving float 6 at 20 and float 7 at 30.
                              Item(s, low).Value = 10D
                              Item(s, high).Value = 20D
                              Item(s, low).Value = 30D
                              Assert.Equal(20D, CDec(Smart_Display_comms.DM600_config.floats(6)))
                              Assert.Equal(30D, CDec(Smart_Display_comms.DM600_config.floats(7)))
                          End Sub)
    End Sub

End Class
