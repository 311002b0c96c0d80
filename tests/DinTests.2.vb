' Jobs of the DIN-rail screens VALNOTRA1603x, 1605x, 1610, 1620, 1630, 1633, 1636 and VALNOTRA1400VI, each from
' Welcome's menu item against the simulated device Quick Connect routes to the screen.
Partial Public Class DinTests

    ''' <summary>Opens screen (a class name) through Welcome's menu item with device attached and runs act on it
    ''' once the screen has found the device (its Write button enabled). The ground-loop warning of the
    ''' VALNOTRA1605 screens is left off unless warn (OnScreen would act while it is open in Load); Nothing leaves it as it is.
    ''' "New device connected, read device ?" is answered No: act starts from the screen's own editor, not from what
    ''' earlier tests left in the unit. The screen is disposed after, so none of its timers outlives the test.</summary>
    Private Shared Sub OnDin(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal act As Action(Of Form), Optional ByVal warn As Boolean? = False)
        ' The three alert settings hold the negation of warn: warn False (the default) stores
        ' True, which keeps the warning off, warn True stores False, and Nothing keeps what the
        ' previous call left, which the ground-loop test uses for its second pass.
        If warn.HasValue Then
            With SysaRex.My.MySettings.Default
                .VALNOTRA1605PAlert = Not warn : .VALNOTRA1605TCAlert = Not warn : .VALNOTRA1605THAlert = Not warn
            End With
        End If
        ' A device of Nothing opens the screen with no unit; ready then skips its wait for the
        ' Write button.
        SimDevice.Attach(device)
        ' shown is captured by the ready lambda, so Finally can dispose the screen even when act
        ' throws.
        Dim shown As Form = Nothing
        Try
            ' The class is looked up by name in Welcome's assembly under SysaRex; an unknown name
            ' gives Nothing, and MakeGenericMethod then throws.
            Dim t As Type = GetType(Welcome).Assembly.GetType("SysaRex." & screen)
            ' The menu item is fetched by name from the default Welcome instance.
            Dim item As ToolStripMenuItem = Member(Of ToolStripMenuItem)(SysaRex.My.MyProject.Forms.Welcome, menu)
            ' OnScreen is generic over the screen's type, which is known here only at run time, so
            ' reflection builds the closed method; Invoke is given Nothing as target, so it is a
            ' shared method.
            Dim onScreen = GetType(StartTests).GetMethod("OnScreen").MakeGenericMethod(t)
            Dim ready As Action(Of Form) = Sub(f)
                                               shown = f
                                               ' The assert message "device not found" marks a
                                               ' screen that never enabled Write within Pump's
                                               ' wait.
                                               If device IsNot Nothing Then Assert.True(StartTests.Pump(Function() Member(Of ToolStripButton)(f, "ToolStripButtonWrite").Enabled), "device not found")
                                               ' The No answer set below is meant only for what the
                                               ' screen asks while it opens; it is cleared before
                                               ' act, so act's own dialogs are not answered No.
                                               StartTests.Reply = DialogResult.None
                                               act(f)
                                           End Sub
            ' Set before the click, because the question comes up as the screen opens and finds
            ' the unit.
            StartTests.Reply = DialogResult.No
            Try
                ' OnScreen gets an action that opens the screen by clicking the menu item, and the
                ' callback to run once the screen is there.
                onScreen.Invoke(Nothing, {New Action(Sub() item.PerformClick()), ready})
            Catch ex As Reflection.TargetInvocationException
                ' Invoke wraps whatever OnScreen throws in TargetInvocationException; throwing the
                ' inner one lets the test report the assertion that actually failed.
                Throw ex.InnerException
            End Try
        Finally
            If shown IsNot Nothing Then shown.Dispose()
            ' The device is detached after each call, so the next test attaches its own unit from
            ' nothing.
            SimDevice.Attach(Nothing)
        End Try
    End Sub

    ''' <summary>A control, menu item or other member of a screen, by name.</summary>
    Private Shared Function Member(Of T)(ByVal owner As Object, ByVal name As String) As T
        ' NonPublic is included because designer controls are not public members of the form.
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Dim p = owner.GetType().GetProperty(name, flags)
        ' VB turns each WithEvents control into a property over a hidden field, so the property is
        ' tried first and a plain field second; a name that is neither gives Nothing from GetField
        ' and GetValue then throws.
        Return CType(If(p IsNot Nothing, p.GetValue(owner), owner.GetType().GetField(name, flags).GetValue(owner)), T)
    End Function

    ''' <summary>What the simulated unit holds where the screen writes the value: a field of the 16xx loop
    ''' configuration, or the float at a block address ("&amp;HE260").</summary>
    Private Shared Function Held(ByVal device As String, ByVal where As String) As Double
        ' CInt reads the &H prefix, so "&HE260" is 57952; the single is taken from the four bytes
        ' of SimDevice.Memory at that offset.
        If where.StartsWith("&H") Then Return BitConverter.ToSingle(SimDevice.Memory, CInt(where))
        Dim c As USB_FTDI.CONFIG_DATA
        ' The device name can carry a number after a colon ("USBCON:33"); only the part before it
        ' is passed to the read.
        Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_FTDI.Command_READ_VALNOTRA16X0_CONFIG(device.Split(":"c)(0), c))
        ' where names a field of CONFIG_DATA such as "high_range", read by reflection from the
        ' structure the unit returned.
        Return CDbl(GetType(USB_FTDI.CONFIG_DATA).GetField(where).GetValue(c))
    End Function

    ''' <summary>
    ''' Each row gives the Welcome menu item, the screen class, the device to attach, the editor
    ''' control, and where the unit holds its value (a CONFIG_DATA field or an address starting
    ''' &amp;H); the three theories below share these rows.
    ''' </summary>
    Public Shared Function ConfigScreens() As IEnumerable(Of Object())
        Return {New Object() {"VALNOTRA1610", "VALNOTRA1610", "VALNOTRA1610", "HighRange", "high_range"},
                New Object() {"VALNOTRA1620", "VALNOTRA1620", "DIN_AMP", "HighRange", "high_range"},
                New Object() {"VALNOTRA1630_2", "VALNOTRA1630", "VALNOTRA1630", "SetPointA", "setpoint_A"},
                New Object() {"VALNOTRA1603I", "VALNOTRA1603I", "USBCON:33", "HighRange", "high_range"},
                New Object() {"VALNOTRA1603P", "VALNOTRA1603P", "USBCON:13", "HighRange", "high_range"},
                New Object() {"VALNOTRA1603TC", "VALNOTRA1603TC", "USBCON:23", "HighRange", "high_range"},
                New Object() {"VALNOTRA1605P", "VALNOTRA1605P", "VALNOTRA1605P", "HighRange", "&HE260"},
                New Object() {"VALNOTRA1605TC", "VALNOTRA1605TC", "VALNOTRA1605TC", "HighRange", "&HE260"},
                New Object() {"VALNOTRA1605TH", "VALNOTRA1605_TH", "VALNOTRA1605TH", "HighRange", "&HE260"},
                New Object() {"VALNOTRA1400VI", "VALNOTRA1400VI", "VALNOTRA1400VI", "HighRangeOut1", "&HE258"},
                New Object() {"VALNOTRA1633_2", "VALNOTRA1633", "DINTRIP2", "SetPointA", "&H1000"},
                New Object() {"VALNOTRA1636_2", "VALNOTRA1636", "LOOPTRIP", "SetPointA", "&H1000"}}
    End Function

    ''' <summary>Write sends the editor's value to the unit; Read brings the unit's value back into the editor.</summary>
    <Theory>
    <MemberData(NameOf(ConfigScreens))>
    Public Sub Configuration_is_written_to_the_unit_and_read_back(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal control As String, ByVal where As String)
        OnDin(menu, screen, device,
              Sub(f)
                  Dim box = Member(Of NumericUpDown)(f, control)
                  ' The value is just above the middle of the editor's range, e.g. Minimum 0 and
                  ' Maximum 100 give 50 + 1 = 51; the offsets +1, +2, +3 and +4 of the four
                  ' theories keep each from matching what another left in the unit.
                  Dim wanted As Decimal = Math.Round((box.Minimum + box.Maximum) / 2 + 1)
                  box.Value = wanted
                  Member(Of ToolStripButton)(f, "ToolStripButtonWrite").PerformClick()
                  ' The unit's copy is compared to two decimals because it is held as a single.
                  Assert.Equal(CDbl(wanted), Held(device, where), 2)
                  ' Moving the editor to its Minimum before Read means only a value brought back
                  ' from the unit can pass the assert.
                  box.Value = box.Minimum
                  Member(Of ToolStripButton)(f, "ToolStripButtonRead").PerformClick()
                  Assert.Equal(wanted, box.Value)
              End Sub)
    End Sub

    ''' <summary>The VALNOTRA1400VI buttons setting chosen in the editor is what Write sends (not the output 1
    ''' source), and Read brings it back.</summary>
    <Fact>
    Public Sub VALNOTRA1400VI_buttons_setting_is_written_to_the_unit_and_read_back()
        OnDin("VALNOTRA1400VI", "VALNOTRA1400VI", "VALNOTRA1400VI",
              Sub(f)
                  Dim buttons = Member(Of ComboBox)(f, "CboButtons")
                  ' Output 1 source is fixed at 0 and buttons set to 1, then 0 before Read, so
                  ' only the unit's copy can give 1 again.
                  Member(Of ComboBox)(f, "CboOut_1_source").SelectedIndex = 0
                  buttons.SelectedIndex = 1
                  Member(Of ToolStripButton)(f, "ToolStripButtonWrite").PerformClick()
                  buttons.SelectedIndex = 0
                  Member(Of ToolStripButton)(f, "ToolStripButtonRead").PerformClick()
                  Assert.Equal(1, buttons.SelectedIndex)
              End Sub)
    End Sub

    ''' <summary>M+ keeps the editor in the model's quick slot and M brings it back.</summary>
    <Theory>
    <MemberData(NameOf(ConfigScreens))>
    Public Sub Quick_memory_keeps_and_recalls_the_editor(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal control As String, ByVal where As String)
        OnDin(menu, screen, device,
              Sub(f)
                  Dim box = Member(Of NumericUpDown)(f, control)
                  Dim wanted As Decimal = Math.Round((box.Minimum + box.Maximum) / 2 + 2)
                  box.Value = wanted
                  ' M+ and M are the working save and working load buttons; no device traffic is
                  ' checked here, only that the editor comes back.
                  Member(Of ToolStripButton)(f, "ToolStripButton1WorkingSave").PerformClick()
                  box.Value = box.Minimum
                  Member(Of ToolStripButton)(f, "ToolStripButton1WorkingLoad").PerformClick()
                  Assert.Equal(wanted, box.Value)
              End Sub)
    End Sub

    ''' <summary>Save writes the editor to the file chosen in Welcome's dialog; Open loads it back.</summary>
    <Theory>
    <MemberData(NameOf(ConfigScreens))>
    Public Sub Configuration_file_saves_and_loads_back(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal control As String, ByVal where As String)
        ' One file per screen under /tmp, deleted first so that the Exists check proves this Save
        ' wrote it.
        Dim file As String = "/tmp/dinb_" & screen & ".xml"
        IO.File.Delete(file)
        OnDin(menu, screen, device,
              Sub(f)
                  Dim box = Member(Of NumericUpDown)(f, control)
                  Dim wanted As Decimal = Math.Round((box.Minimum + box.Maximum) / 2 + 3)
                  box.Value = wanted
                  ' FileAnswer is given anew before each of the two file dialogs, Save and then
                  ' Open.
                  StartTests.FileAnswer = file
                  Member(Of ToolStripButton)(f, "ToolStripButtonFileSave").PerformClick()
                  Assert.True(IO.File.Exists(file))
                  box.Value = box.Minimum
                  StartTests.FileAnswer = file
                  Member(Of ToolStripButton)(f, "ToolStripButtonFileLoad").PerformClick()
                  Assert.Equal(wanted, box.Value)
              End Sub)
    End Sub

    ''' <summary>
    ''' Each row gives menu item, screen, device, the live reading button and the label it fills;
    ''' the 1603P and 1603TC rows add their own bounds, 103.4 to 112.0 and 0.36 to 1.28, which
    ''' replace the test's default 8.9 to 31.1.
    ''' </summary>
    Public Shared Function LiveScreens() As IEnumerable(Of Object())
        Return {New Object() {"VALNOTRA1610", "VALNOTRA1610", "VALNOTRA1610", "READPROCESS", "ElectricalSiganl"},
                New Object() {"VALNOTRA1620", "VALNOTRA1620", "VALNOTRA1620", "READPROCESS", "ElectricalSiganl"},
                New Object() {"VALNOTRA1630_2", "VALNOTRA1630", "VALNOTRA1630", "READPROCESS", "ElectricalSiganl"},
                New Object() {"VALNOTRA1603I", "VALNOTRA1603I", "USBCON:33", "READPROCESS", "ElectricalSiganl"},
                New Object() {"VALNOTRA1603P", "VALNOTRA1603P", "USBCON:13", "READPROCESS", "ElectricalSiganl", 103.4, 112.0},
                New Object() {"VALNOTRA1603TC", "VALNOTRA1603TC", "USBCON:23", "READPROCESS", "ElectricalSiganl", 0.36, 1.28},
                New Object() {"VALNOTRA1605P", "VALNOTRA1605P", "VALNOTRA1605P", "ReadLiveData", "ElectricalSiganl"},
                New Object() {"VALNOTRA1605TC", "VALNOTRA1605TC", "VALNOTRA1605TC", "ReadLiveData", "ElectricalSiganl"},
                New Object() {"VALNOTRA1605TH", "VALNOTRA1605_TH", "VALNOTRA1605TH", "ReadLiveData", "ElectricalSiganl"},
                New Object() {"VALNOTRA1400VI", "VALNOTRA1400VI", "VALNOTRA1400VI", "ReadLiveData", "ElectricalSignal"},
                New Object() {"VALNOTRA1633_2", "VALNOTRA1633", "DINTRIP2", "READPROCESS", "lblIn1Signal"},
                New Object() {"VALNOTRA1636_2", "VALNOTRA1636", "LOOPTRIP", "READPROCESS", "lblInSignal"}}
    End Function

    ''' <summary>The live reading button shows the signal the unit measures (the simulated unit makes values near 10, 20, 30;
    ''' the 1603 units show their input: PT100 ohms or thermocouple mV of such a value).</summary>
    <Theory>
    <MemberData(NameOf(LiveScreens))>
    Public Sub Live_reading_shows_the_signal_of_the_unit(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal button As String, ByVal label As String, Optional ByVal low As Double = 8.9, Optional ByVal high As Double = 31.1)
        OnDin(menu, screen, device,
              Sub(f)
                  Dim shown = Member(Of Label)(f, label)
                  ' The label is cleared first: Val("") is 0, outside every range, so the assert
                  ' fails unless the button writes a reading.
                  shown.Text = ""
                  Member(Of ToolStripButton)(f, button).PerformClick()
                  ' Val takes the leading number and stops at the first character it cannot read,
                  ' so "20.1 mA" gives 20.1.
                  Assert.InRange(Val(shown.Text), low, high)
              End Sub)
    End Sub

    ''' <summary>
    ''' The last column names a shared field of Customise that holds the model string used to find
    ''' the log file.
    ''' </summary>
    Public Shared Function RecordScreens() As IEnumerable(Of Object())
        Return {New Object() {"VALNOTRA1610", "VALNOTRA1610", "VALNOTRA1610", "VALNOTRA1610_MODEL"},
                New Object() {"VALNOTRA1620", "VALNOTRA1620", "VALNOTRA1620", "VALNOTRA1620_MODEL"},
                New Object() {"VALNOTRA1630_2", "VALNOTRA1630", "VALNOTRA1630", "VALNOTRA1630_MODEL"},
                New Object() {"VALNOTRA1605P", "VALNOTRA1605P", "VALNOTRA1605P", "VALNOTRA1605P_MODEL"},
                New Object() {"VALNOTRA1605TC", "VALNOTRA1605TC", "VALNOTRA1605TC", "VALNOTRA1605TC_MODEL"},
                New Object() {"VALNOTRA1605TH", "VALNOTRA1605_TH", "VALNOTRA1605TH", "VALNOTRA1605TH_MODEL"},
                New Object() {"VALNOTRA1400VI", "VALNOTRA1400VI", "VALNOTRA1400VI", "VALNOTRA1400VI_MODEL"},
                New Object() {"VALNOTRA1633_2", "VALNOTRA1633", "DINTRIP2", "VALNOTRA1633_MODEL"},
                New Object() {"VALNOTRA1636_2", "VALNOTRA1636", "LOOPTRIP", "VALNOTRA1636_MODEL"}}
    End Function

    ''' <summary>Scan opens the monitor, its record button starts the Logger CSV of the model (titles, then
    ''' a row of readings) and halt stops it.</summary>
    <Theory>
    <MemberData(NameOf(RecordScreens))>
    Public Sub Record_writes_the_readings_to_the_model_log(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal model As String)
        ' file is set inside act and read only after OnDin returns, once the screen has been
        ' disposed.
        Dim file As String = Nothing
        OnDin(menu, screen, device,
              Sub(f)
                  ' The path comes from the model string and the supplier name, and it is deleted
                  ' so the rows read later come from this recording only.
                  file = Logger.LogFilePath(CStr(GetType(Customise).GetField(model).GetValue(Nothing)), Customise.Supplier_Name)
                  IO.File.Delete(file)
                  Member(Of ToolStripButton)(f, "ToolStripButtonScan").PerformClick()
                  Member(Of Button)(f, "ButtonScreen").PerformClick()
                  ' ButtonScreen starts the Timerscan timer and ButtonHalt must stop it again.
                  Assert.True(Member(Of Timer)(f, "Timerscan").Enabled)
                  Member(Of Button)(f, "ButtonHalt").PerformClick()
                  Assert.False(Member(Of Timer)(f, "Timerscan").Enabled)
              End Sub)
        Dim rows() As String = IO.File.ReadAllLines(file)
        Assert.StartsWith("Date/Time,Event,Signal", rows(0))
        ' Column 2 of the first data row, under Signal, must be a reading between 8.9 and 31.1.
        Assert.InRange(Val(rows(1).Split(","c)(2)), 8.9, 31.1)
    End Sub

    ''' <summary>DINTRIP2: the record's Relay A and Relay B columns hold the trip states the screen shows.</summary>
    <Fact>
    Public Sub Record_puts_each_relay_under_its_title()
        ' The log path is worked out before the screen opens, directly from VALNOTRA1633_MODEL.
        Dim file As String = Logger.LogFilePath(Customise.VALNOTRA1633_MODEL, Customise.Supplier_Name)
        Dim shown() As String = Nothing
        OnDin("VALNOTRA1633_2", "VALNOTRA1633", "DINTRIP2",
              Sub(f)
                  IO.File.Delete(file)
                  Member(Of ToolStripButton)(f, "ToolStripButtonScan").PerformClick()
                  Member(Of Button)(f, "ButtonScreen").PerformClick()
                  Member(Of Button)(f, "ButtonHalt").PerformClick()
                  ' The two trip labels are read inside act because the screen is disposed once
                  ' OnDin returns.
                  shown = {Member(Of Label)(f, "TripAState").Text, Member(Of Label)(f, "TripBState").Text}
              End Sub)
        Dim row() As String = IO.File.ReadAllLines(file)(1).Split(","c)
        ' Columns 4 and 5 of the first data row must hold 1 where the label showed "ON" and 0
        ' otherwise.
        Assert.Equal(If(shown(0) = "ON", "1", "0"), row(4))
        Assert.Equal(If(shown(1) = "ON", "1", "0"), row(5))
    End Sub

    ''' <summary>Runs act on the screen opened behind the calibration gate (CAL shown and its panel opened).</summary>
    Private Shared Sub OnCalibration(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal act As Action(Of Form))
        ' The calibration gate is switched on only for this call and switched off again in
        ' Finally, so that other tests open their screens without it.
        Customise.CALIBRATION_ON = True
        Try
            OnDin(menu, screen, device,
                  Sub(f)
                      ' The Calibration toolbar button opens the calibration panel before act
                      ' runs.
                      Member(Of ToolStripButton)(f, "Calibration").PerformClick()
                      act(f)
                  End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    Public Shared Function OutputCalScreens() As IEnumerable(Of Object())
        ' Each array gives the preset-to-4 mA button, the button that sends the typed reading, and
        ' the text box showing the point the unit holds; the 16xx screens use one set of names,
        ' the 1605 and 1400VI screens the other.
        Dim loopCal = {"ButtonPreset_4mA", "ButtonCal_4mA", "TxtCalOut4mA"}, econoCal = {"ButtonPreset4_5mA_1", "ButtonCal4mA_1", "TxtCalData_4_0mA_1"}
        Return {New Object() {"VALNOTRA1610", "VALNOTRA1610", "VALNOTRA1610", loopCal},
                New Object() {"VALNOTRA1620", "VALNOTRA1620", "VALNOTRA1620", loopCal},
                New Object() {"VALNOTRA1630_2", "VALNOTRA1630", "VALNOTRA1630", loopCal},
                New Object() {"VALNOTRA1603I", "VALNOTRA1603I", "USBCON:33", loopCal},
                New Object() {"VALNOTRA1603P", "VALNOTRA1603P", "USBCON:13", loopCal},
                New Object() {"VALNOTRA1603TC", "VALNOTRA1603TC", "USBCON:23", loopCal},
                New Object() {"VALNOTRA1605P", "VALNOTRA1605P", "VALNOTRA1605P", econoCal},
                New Object() {"VALNOTRA1605TC", "VALNOTRA1605TC", "VALNOTRA1605TC", econoCal},
                New Object() {"VALNOTRA1605TH", "VALNOTRA1605_TH", "VALNOTRA1605TH", econoCal},
                New Object() {"VALNOTRA1400VI", "VALNOTRA1400VI", "VALNOTRA1400VI", econoCal}}
    End Function

    ''' <summary>Output calibration: the output is preset to 4 mA, the reading typed in is sent as the 4 mA point,
    ''' and Read Cal shows the point the unit now holds.</summary>
    <Theory>
    <MemberData(NameOf(OutputCalScreens))>
    Public Sub Output_calibration_point_is_kept_by_the_unit(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal buttons() As String)
        ' Rnd() is at least 0 and below 1, so measured lies from 3.900 up to below 4.100, e.g.
        ' Rnd() = 0.5 gives "4.000"; the exact text compare at the end expects the screen to show
        ' the point with the same three decimals.
        Dim measured As String = Format(3.9 + Rnd() / 5, "0.000")
        OnCalibration(menu, screen, device,
                      Sub(f)
                          Member(Of Button)(f, buttons(0)).PerformClick()
                          Member(Of TextBox)(f, "txtCalSample").Text = measured
                          Member(Of Button)(f, buttons(1)).PerformClick()
                          Member(Of Button)(f, "cmdReadCal").PerformClick()
                          Assert.Equal(measured, Member(Of TextBox)(f, buttons(2)).Text)
                      End Sub)
    End Sub

    ''' <summary>
    ''' Each row gives a button to press first ("" for none), the self-calibration button and the
    ''' text box showing the point taken.
    ''' </summary>
    Public Shared Function SelfCalScreens() As IEnumerable(Of Object())
        Return {New Object() {"VALNOTRA1605P", "VALNOTRA1605P", "VALNOTRA1605P", "", "ButtonCalmV", "txtCal100R"},
                New Object() {"VALNOTRA1605TC", "VALNOTRA1605TC", "VALNOTRA1605TC", "", "ButtonCalmV", "txtCal100R"},
                New Object() {"VALNOTRA1605TH", "VALNOTRA1605_TH", "VALNOTRA1605TH", "", "Button1", "txtCal300R"},
                New Object() {"VALNOTRA1400VI", "VALNOTRA1400VI", "VALNOTRA1400VI", "", "ButtonCal_0V", "txtCal0V"},
                New Object() {"VALNOTRA1633_2", "VALNOTRA1633", "DINTRIP2", "ButtonCalResistance", "ButtonCal50R", "textCal50R"},
                New Object() {"VALNOTRA1636_2", "VALNOTRA1636", "LOOPTRIP", "ButtonCal", "ButtonCal4mA", "textCal4mA"},
                New Object() {"VALNOTRA1610", "VALNOTRA1610", "VALNOTRA1610", "", "ButtonCal0mV", "txtCal0mV"}}
    End Function

    ''' <summary>Input self-calibration: the unit takes the input it measures (the simulated signal near 20) as
    ''' the point, and Read Cal shows it.</summary>
    <Theory>
    <MemberData(NameOf(SelfCalScreens))>
    Public Sub Self_calibration_point_is_taken_by_the_unit(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal prepare As String, ByVal button As String, ByVal shown As String)
        OnCalibration(menu, screen, device,
                      Sub(f)
                          ' The 1633 and 1636 screens need their prepare button pressed before
                          ' their self-calibration button.
                          If prepare <> "" Then Member(Of Button)(f, prepare).PerformClick()
                          Member(Of Button)(f, button).PerformClick()
                          Member(Of Button)(f, "cmdReadCal").PerformClick()
                          Assert.InRange(Val(Member(Of TextBox)(f, shown).Text), 18.9, 21.1)
                      End Sub)
    End Sub

    ''' <summary>Factory reset puts the defaults in the editor and sends them: the unit holds what the editor
    ''' shows, no longer the value written before.</summary>
    <Theory>
    <MemberData(NameOf(ConfigScreens))>
    Public Sub Factory_reset_sends_the_defaults_to_the_unit(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal control As String, ByVal where As String)
        OnCalibration(menu, screen, device,
                      Sub(f)
                          Dim box = Member(Of NumericUpDown)(f, control)
                          ' +4 keeps this value apart from those written by the other theories on
                          ' the same rows.
                          Dim written As Decimal = Math.Round((box.Minimum + box.Maximum) / 2 + 4)
                          box.Value = written
                          Member(Of ToolStripButton)(f, "ToolStripButtonWrite").PerformClick()
                          Member(Of Button)(f, "ButtonFactoryReset").PerformClick()
                          ' After the reset the editor must have moved off the written value, and
                          ' the unit must hold, to two decimals, what the editor now shows.
                          Assert.NotEqual(written, box.Value)
                          Assert.Equal(CDbl(box.Value), Held(device, where), 2)
                      End Sub)
    End Sub

    ''' <summary>
    ''' Each row adds the name of the alert setting and the type name of the connection diagram
    ''' window; the names are used as they stand, the 1605TH row with the P wizard and the 1400VI
    ''' row with the TC alert and wizard.
    ''' </summary>
    Public Shared Function EconoScreens() As IEnumerable(Of Object())
        Return {New Object() {"VALNOTRA1605P", "VALNOTRA1605P", "VALNOTRA1605P", "VALNOTRA1605PAlert", "VALNOTRA1605PConnectionWizard"},
                New Object() {"VALNOTRA1605TC", "VALNOTRA1605TC", "VALNOTRA1605TC", "VALNOTRA1605TCAlert", "VALNOTRA1605TCConnectionWizard"},
                New Object() {"VALNOTRA1605TH", "VALNOTRA1605_TH", "VALNOTRA1605TH", "VALNOTRA1605THAlert", "VALNOTRA1605PConnectionWizard"},
                New Object() {"VALNOTRA1400VI", "VALNOTRA1400VI", "VALNOTRA1400VI", "VALNOTRA1605TCAlert", "VALNOTRA1605TCConnectionWizard"}}
    End Function

    ''' <summary>The ground-loop warning shows as the screen opens; once its "don't show" box is ticked it is
    ''' not shown again. The ticker ticks at every pass of the message loop and the dialog closer leaves the warning
    ''' to it, so it is not closed unticked.</summary>
    <Theory>
    <MemberData(NameOf(EconoScreens))>
    Public Sub Ground_loop_warning_stops_once_dont_show_is_ticked(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String, ByVal wizard As String)
        Dim shown As Integer = 0
        ' With an interval of 1 ms the timer ticks at each pass of the message loop, so a warning
        ' opened modally during Load is still handled.
        Dim ticker As New Timer With {.Interval = 1}
        AddHandler ticker.Tick, Sub()
                                    ' ToArray copies the matches first, since pressing OK closes
                                    ' the form and changes Application.OpenForms while it is being
                                    ' walked.
                                    For Each w In Application.OpenForms.OfType(Of VALNOTRA1605GroundLoopWarning)().Where(Function(x) x.Visible).ToArray()
                                        shown += 1
                                        w.chkDontShowAgain.Checked = True
                                        w.ButOk.PerformClick()
                                    Next
                                End Sub
        ticker.Start()
        ' keepTypes is emptied of the warning type again in Finally, so other tests have it closed
        ' as before.
        StartTests.keepTypes.Add(GetType(VALNOTRA1605GroundLoopWarning))
        Try
            ' No device is attached and act does nothing: only the opening of the screen is under
            ' test, with warn True storing False in the alerts so the warning is shown.
            OnDin(menu, screen, Nothing, Sub(f) Return, warn:=True)
            Assert.Equal(1, shown)
            ' The alert setting is read by name through the settings indexer and must be True once
            ' the box was ticked.
            Assert.True(CBool(SysaRex.My.MySettings.Default(alert)))
            ' warn Nothing leaves the ticked setting in place, so the count must stay at 1 through
            ' this second opening.
            OnDin(menu, screen, Nothing, Sub(f) Return, warn:=Nothing)
            Assert.Equal(1, shown)
        Finally
            ticker.Stop()
            StartTests.keepTypes.Remove(GetType(VALNOTRA1605GroundLoopWarning))
        End Try
    End Sub

    ''' <summary>The connection diagram button opens the connection diagram window.</summary>
    <Theory>
    <MemberData(NameOf(EconoScreens))>
    Public Sub Connection_diagram_opens(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String, ByVal wizard As String)
        OnDin(menu, screen, device,
              Sub(f)
                  Member(Of Button)(f, "ConnectionWizardButton").PerformClick()
                  ' The window is found by its type name among the visible open forms and closed,
                  ' so it does not outlive the test.
                  Dim window As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(w) w.GetType().Name = wizard AndAlso w.Visible)
                  Assert.NotNull(window)
                  window.Close()
              End Sub)
    End Sub

    ''' <summary>
    ''' The last column is the byte offset of the tag in SimDevice.Memory: &amp;HE2A0 is 57984,
    ''' &amp;H1028 is 4136.
    ''' </summary>
    Public Shared Function TagScreens() As IEnumerable(Of Object())
        Return {New Object() {"VALNOTRA1605P", "VALNOTRA1605P", "VALNOTRA1605P", "tag_label", &HE2A0},
                New Object() {"VALNOTRA1605TC", "VALNOTRA1605TC", "VALNOTRA1605TC", "tag_label", &HE2A0},
                New Object() {"VALNOTRA1605TH", "VALNOTRA1605_TH", "VALNOTRA1605TH", "tag_label", &HE2A0},
                New Object() {"VALNOTRA1400VI", "VALNOTRA1400VI", "VALNOTRA1400VI", "tag_label", &HE2A0},
                New Object() {"VALNOTRA1633_2", "VALNOTRA1633", "DINTRIP2", "txtTagNumber1", &H1028},
                New Object() {"VALNOTRA1636_2", "VALNOTRA1636", "LOOPTRIP", "txtTagNumber1", &H1028}}
    End Function

    ''' <summary>The tag typed in the editor is written to the unit and read back from it.</summary>
    <Theory>
    <MemberData(NameOf(TagScreens))>
    Public Sub Tag_is_written_to_the_unit_and_read_back(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal control As String, ByVal address As Integer)
        ' The tag is "T" and up to four digits; CInt rounds half to even, so Rnd() = 0.5 gives
        ' 4999.5, which rounds to "T5000".
        Dim tag As String = "T" & CInt(Rnd() * 9999)
        OnDin(menu, screen, device,
              Sub(f)
                  Dim box = Member(Of TextBox)(f, control)
                  box.Text = tag
                  Member(Of ToolStripButton)(f, "ToolStripButtonWrite").PerformClick()
                  ' Only tag.Length bytes are compared, so whatever the unit holds after the tag
                  ' does not matter.
                  Assert.Equal(tag, Text.Encoding.ASCII.GetString(SimDevice.Memory, address, tag.Length))
                  box.Text = ""
                  Member(Of ToolStripButton)(f, "ToolStripButtonRead").PerformClick()
                  ' Trim lets the read-back text carry spaces around the tag.
                  Assert.Equal(tag, box.Text.Trim())
              End Sub)
    End Sub

    ''' <summary>DINTRIP2: in °F the editor shows the trip point converted, and the unit is still sent °C; a
    ''' slide-wire process input is sent as input type 1.</summary>
    <Fact>
    Public Sub Trip_units_and_input_type_reach_the_unit()
        OnDin("VALNOTRA1633_2", "VALNOTRA1633", "DINTRIP2",
              Sub(f)
                  Dim trip As VALNOTRA1633 = CType(f, VALNOTRA1633)
                  trip.SetPointA.Value = 100
                  trip.DegF.Checked = True
                  ' 100 °C in °F is 100 * 9 / 5 + 32 = 212.
                  Assert.Equal(212D, trip.SetPointA.Value)
                  trip.ToolStripButtonWrite.PerformClick()
                  ' The trip point at &H1000 must still be 100, the °C value, to two decimals.
                  Assert.Equal(100.0, BitConverter.ToSingle(SimDevice.Memory, &H1000), 2)
                  trip.cmdProcess.PerformClick()
                  trip.RadButtInSlide.Checked = True
                  ' Setting Checked and also clicking the button runs both its change handler and
                  ' its click handler.
                  trip.RadButtInSlide.PerformClick()
                  trip.ToolStripButtonWrite.PerformClick()
                  ' The input type is expected as 1 in the 16-bit word 214 bytes into the &HE000
                  ' block, and the word 208 bytes in must be 0.
                  Assert.Equal(1, BitConverter.ToInt16(SimDevice.Memory, &HE000 + 214))
                  Assert.Equal(0, BitConverter.ToInt16(SimDevice.Memory, &HE000 + 208))
              End Sub)
    End Sub

    ''' <summary>DINTRIP2: after the custom RTD file dialog is cancelled, Read still fills the editor from the unit.</summary>
    <Fact>
    Public Sub Cancelled_custom_RTD_file_leaves_Read_working()
        OnDin("VALNOTRA1633_2", "VALNOTRA1633", "DINTRIP2",
              Sub(f)
                  Dim trip As VALNOTRA1633 = CType(f, VALNOTRA1633)
                  trip.cmdRTD.PerformClick()
                  ' Index 9 is chosen after the RTD panel opens; the Read that follows must not
                  ' have raised a dialog that was closed with "error reading data" in it.
                  trip.cboRTD.SelectedIndex = 9
                  trip.ToolStripButtonRead.PerformClick()
                  Assert.DoesNotContain(StartTests.Closed, Function(c) c.Contains("error reading data"))
              End Sub)
    End Sub

    ''' <summary>VALNOTRA1630: input type 4 in °F takes setpoints down to -328 °F (-200 °C), no lower.</summary>
    <Fact>
    Public Sub Fahrenheit_setpoint_limit_is_the_input_range()
        OnDin("VALNOTRA1630_2", "VALNOTRA1630", "VALNOTRA1630",
              Sub(f)
                  Member(Of ComboBox)(f, "cboTypeEdit").SelectedIndex = 4
                  Member(Of ComboBox)(f, "cboUnitsEdit").SelectedIndex = 0
                  ' Units are set to 0 and then to 1, so the change to 1 is made even if 1 was
                  ' already selected.
                  Member(Of ComboBox)(f, "cboUnitsEdit").SelectedIndex = 1
                  ' -200 °C in °F is -200 * 9 / 5 + 32 = -328, which must be the lowest setpoint
                  ' offered.
                  Assert.Equal(-328D, Member(Of NumericUpDown)(f, "SetPointA").Minimum)
              End Sub)
    End Sub

    ''' <summary>
    ''' Each row gives a button to press first ("" for none), the sensor combo, the index to choose
    ''' and the lin table path under the Lin folder.
    ''' </summary>
    Public Shared Function SensorScreens() As IEnumerable(Of Object())
        Return {New Object() {"VALNOTRA1605P", "VALNOTRA1605P", "VALNOTRA1605P", "", "cboSensorType", 4, "Master_Lin/NI100_C.xml"},
                New Object() {"VALNOTRA1605TC", "VALNOTRA1605TC", "VALNOTRA1605TC", "", "cboTC", 3, "Master_Lin/Type_E_C.xml"},
                New Object() {"VALNOTRA1605TH", "VALNOTRA1605_TH", "VALNOTRA1605TH", "", "cboSensorType", 2, "Extended_Lin/Thermistor_Lin/44000 Series/10KB 44016 44036.xml"},
                New Object() {"VALNOTRA1633_2", "VALNOTRA1633", "DINTRIP2", "cmdRTD", "cboRTD", 3, "Master_Lin/NI100_C.xml"}}
    End Function

    ''' <summary>Choosing a sensor type loads its lin table, and Write sends the table's process range to the
    ''' unit's sensor block (&amp;HE000: input floats 2 and 3).</summary>
    <Theory>
    <MemberData(NameOf(SensorScreens))>
    Public Sub Sensor_type_sends_its_lin_table(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal prepare As String, ByVal combo As String, ByVal index As Integer, ByVal table As String)
        ' The table is loaded before the screen opens, from the SysaRex data folder under
        ' CommonApplicationData; its first PROCESS element supplies the expected limits.
        Dim lin = XDocument.Load(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SysaRex/USB Speed Link Data/USB_Link/Lin", table))
        Dim process = lin.Descendants("PROCESS").First()
        OnDin(menu, screen, device,
              Sub(f)
                  If prepare <> "" Then Member(Of Button)(f, prepare).PerformClick()
                  Dim list = Member(Of ComboBox)(f, combo)
                  ' Another index is chosen first, so selecting index makes a real change and the
                  ' table is loaded even if index was already selected.
                  list.SelectedIndex = If(index = 0, 1, 0)
                  list.SelectedIndex = index
                  Member(Of ToolStripButton)(f, "ToolStripButtonWrite").PerformClick()
              End Sub)
        ' &HE0C8 and &HE0CC are 200 and 204 bytes into the &HE000 block; the test reads them after
        ' the device is detached, so it relies on SimDevice.Memory still holding them.
        Assert.Equal(Val(process.Element("LOW_LIMIT").Value), BitConverter.ToSingle(SimDevice.Memory, &HE0C8), 2)
        Assert.Equal(Val(process.Element("HIGH_LIMIT").Value), BitConverter.ToSingle(SimDevice.Memory, &HE0CC), 2)
    End Sub

    ''' <summary>A unit freshly attached holds its factory configuration: the first Read shows it without an error,
    ''' and Write or File Save then works on it.</summary>
    <Theory>
    <InlineData("VALNOTRA1600B", "VALNOTRA1600B", "DIN_BRG", "SensorModel", "Model ?", "ToolStripButtonWrite")>
    <InlineData("TemperatureConditionerToolStripMenuItem", "VALNOTRA1600T", "DIN_UNI", "UpDownOutHigh", "1000", "ToolStripButtonWrite")>
    <InlineData("VALNOTRA1633_2", "VALNOTRA1633", "DINTRIP2", "SetPointA", "50", "ToolStripButtonFileSave")>
    <InlineData("VALNOTRA1636_2", "VALNOTRA1636", "LOOPTRIP", "SetPointA", "50", "ToolStripButtonWrite")>
    <InlineData("VALNOTRA1605P", "VALNOTRA1605P", "VALNOTRA1605P", "HighRange", "100", "ToolStripButtonWrite")>
    <InlineData("VALNOTRA1610", "VALNOTRA1610", "VALNOTRA1610", "HighRange", "100", "ToolStripButtonWrite")>
    <InlineData("VALNOTRA1630_2", "VALNOTRA1630", "VALNOTRA1630", "SetPointA", "100", "ToolStripButtonFileSave")>
    <InlineData("VALNOTRA1603I", "VALNOTRA1603I", "USBCON:33", "LowRange", "4", "ToolStripButtonWrite")>
    <InlineData("VALNOTRA1603P", "VALNOTRA1603P", "USBCON:13", "HighRange", "100", "ToolStripButtonFileSave")>
    <InlineData("VALNOTRA1603TC", "VALNOTRA1603TC", "USBCON:23", "HighRange", "100", "ToolStripButtonWrite")>
    Public Sub First_read_of_a_new_unit_shows_its_factory_configuration(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal control As String, ByVal factory As String, ByVal job As String)
        ' One file per screen, deleted first so the check at the end proves this Save wrote it.
        Dim file As String = "/tmp/dinnew_" & screen & ".xml"
        IO.File.Delete(file)
        OnDin(menu, screen, device,
              Sub(f)
                  Member(Of ToolStripButton)(f, "ToolStripButtonRead").PerformClick()
                  Dim shown As String = Member(Of Control)(f, control).Text
                  ' A numeric factory value is compared through Val, so "1000" matches "1000.0";
                  ' other text, such as "Model ?", is compared after Trim.
                  If IsNumeric(factory) Then Assert.Equal(Val(factory), Val(shown)) Else Assert.Equal(factory, shown.Trim())
                  ' FileAnswer is set for every job but only the File Save job opens a file
                  ' dialog.
                  StartTests.FileAnswer = file
                  Member(Of ToolStripButton)(f, job).PerformClick()
                  ' A condition that is never true lets Pump run out its 300 limit, so any dialog
                  ' the job raises has appeared and been closed before the check.
                  StartTests.Pump(Function() False, 300)
                  ' "rror" matches both "Error" and "error".
                  Assert.DoesNotContain(StartTests.Closed, Function(c) c.Contains("rror"))
              End Sub)
        If job = "ToolStripButtonFileSave" Then Assert.True(IO.File.Exists(file))
    End Sub

    ''' <summary>Each name Quick Connect routes to the 1610, 1620 and 1630 screens is found by that screen.</summary>
    <Theory>
    <InlineData("VALNOTRA1610", "VALNOTRA1610", "DIN_TX")>
    <InlineData("VALNOTRA1610", "VALNOTRA1610", "TXDIN1610")>
    <InlineData("VALNOTRA1610", "VALNOTRA1610", "ASCON_ZTT53")>
    <InlineData("VALNOTRA1610", "VALNOTRA1610", "KOS1610")>
    <InlineData("VALNOTRA1620", "VALNOTRA1620", "TXDIN1620")>
    <InlineData("VALNOTRA1620", "VALNOTRA1620", "KOS1620")>
    <InlineData("VALNOTRA1630", "VALNOTRA1630", "DIN_TRIP")>
    <InlineData("VALNOTRA1630", "VALNOTRA1630", "TXDIN1630")>
    <InlineData("VALNOTRA1630", "VALNOTRA1630", "KOS1630")>
    Public Sub Screen_finds_each_unit_quick_connect_routes_to_it(ByVal menu As String, ByVal screen As String, ByVal device As String)
        ' Globals.dserial must hold the name of the unit the screen connected to, the one
        ' attached.
        OnDin(menu, screen, device, Sub(f) Assert.Equal(device, Globals.dserial))
    End Sub

    ''' <summary>A high range with two decimals written to the unit is read back with both decimals.</summary>
    <Theory>
    <InlineData("VALNOTRA1603I", "VALNOTRA1603I", "USBCON:33")>
    <InlineData("VALNOTRA1603P", "VALNOTRA1603P", "USBCON:13")>
    <InlineData("VALNOTRA1603TC", "VALNOTRA1603TC", "USBCON:23")>
    Public Sub High_range_keeps_its_two_decimals_through_a_read(ByVal menu As String, ByVal screen As String, ByVal device As String)
        OnDin(menu, screen, device,
              Sub(f)
                  Dim box = Member(Of NumericUpDown)(f, "HighRange")
                  ' The middle is rounded before 0.25 is added, e.g. Minimum 0 and Maximum 100
                  ' give 50.25, so two decimals must survive the write and the read.
                  Dim wanted As Decimal = Math.Round((box.Minimum + box.Maximum) / 2) + 0.25D
                  box.Value = wanted
                  Member(Of ToolStripButton)(f, "ToolStripButtonWrite").PerformClick()
                  box.Value = box.Minimum
                  Member(Of ToolStripButton)(f, "ToolStripButtonRead").PerformClick()
                  Assert.Equal(wanted, box.Value)
              End Sub)
    End Sub

    ''' <summary>A high range entered in °F is the exact °C value: 122 °F is 50 °C.</summary>
    <Theory>
    <InlineData("VALNOTRA1605P", "VALNOTRA1605P", "VALNOTRA1605P")>
    <InlineData("VALNOTRA1605TC", "VALNOTRA1605TC", "VALNOTRA1605TC")>
    <InlineData("VALNOTRA1605TH", "VALNOTRA1605_TH", "VALNOTRA1605TH")>
    Public Sub High_range_entered_in_Fahrenheit_is_the_exact_Celsius_value(ByVal menu As String, ByVal screen As String, ByVal device As String)
        OnDin(menu, screen, device,
              Sub(f)
                  Member(Of NumericUpDown)(f, "HighRange_degF").Value = 122
                  ' (122 - 32) * 5 / 9 = 50, and the °C editor must show exactly 50, not a rounded
                  ' neighbour.
                  Assert.Equal(50D, Member(Of NumericUpDown)(f, "HighRange").Value)
              End Sub)
    End Sub

End Class
