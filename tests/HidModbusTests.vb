' The HID conditioners (VALNOTRA160, 160V, 160M, 1720T, 1720A, 1750, 1750_M) and the DIN VALNOTRA1700 and
' Modbus VALNOTRA2000 screens, each opened from its Welcome menu item against the simulated device.
Public Class HidModbusTests

    ''' <summary>The control or toolbar item the form declares under name (its WithEvents field).</summary>
    Private Shared Function Field(Of T)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(form), T)
    End Function

    Private Shared Sub Click(ByVal form As Form, ByVal name As String)
        Dim item As Object = Field(Of Object)(form, name)
        If TypeOf item Is Button Then CType(item, Button).PerformClick() Else CType(item, ToolStripItem).PerformClick()
    End Sub

    ''' <summary>Clicks, then lets the device's reply in, as a user waits before the next click.</summary>
    Private Shared Sub Answered(ByVal form As Form, ByVal name As String)
        Click(form, name)
        StartTests.Pump(Function() False, 500)
    End Sub

    ''' <summary>Opens the screen type named through Welcome's menu item named and acts on it (StartTests.OnScreen).</summary>
    Private Shared Sub OnScreen(ByVal menu As String, ByVal screen As String, ByVal act As Action(Of Form))
        OnType(screen, Sub() Field(Of ToolStripMenuItem)(SysaRex.My.MyProject.Forms.Welcome, menu).PerformClick(), act)
    End Sub

    ''' <summary>StartTests.OnScreen for the screen type named, opened by open.</summary>
    Private Shared Sub OnType(ByVal screen As String, ByVal open As Action, ByVal act As Action(Of Form))
        Dim type As Type = GetType(Welcome).Assembly.GetType("SysaRex." & screen)
        Try
            GetType(StartTests).GetMethod("OnScreen").MakeGenericMethod(type).Invoke(Nothing, {open, act})
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        Finally
            ' The screen only hides on close (FormClosing cancels it): once the replies still on their way
            ' are in, let it go, with its timers.
            StartTests.Pump(Function() False, 500)
            For Each hidden As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType() Is type).ToArray()
                hidden.Dispose()
            Next
        End Try
    End Sub

    ''' <summary>With the HID device attached, opens the screen and waits until the device has connected
    ''' (write enabled) and the first read of the configuration is done (Yes to the screen's questions:
    ''' read the device, take its switch position, make a basic VALNOTRA1720 configuration advanced).</summary>
    Private Shared Sub OnHidScreen(ByVal screen As String, ByVal act As Action(Of Form))
        Dim s = HidScreens().Single(Function(x) x(1).Equals(screen))
        HIDDLLInterface.Attach(s(2))
        StartTests.Reply = DialogResult.Yes
        Try
            OnScreen(s(0), screen, Sub(form)
                                       Assert.True(StartTests.Pump(Function() Field(Of ToolStripItem)(form, s(3)).Enabled))
                                       StartTests.Pump(Function() False, 1000)
                                       act(form)
                                   End Sub)
        Finally
            HIDDLLInterface.Attach(Nothing)
        End Try
    End Sub

    ''' <summary>menu item, screen, HID device, write, read, file save, file load, M+, M, a live reading, the log's model name.</summary>
    Public Shared Function HidScreens() As IEnumerable(Of Object())
        Return {
            New Object() {"VALNOTRA160_mA", "VALNOTRA160", "HID:08A1:257", "ToolStripButtonWrite", "ToolStripButtonRead", "ToolStripButtonFileSave", "ToolStripButtonFileLoad", "ToolStripButton1WorkingSave", "ToolStripButton1WorkingLoad", "data_Tamb", New Func(Of String)(Function() Customise.VALNOTRA160_MODEL)},
            New Object() {"VALNOTRA160_V", "VALNOTRA160V", "HID:08A1:257", "ToolStripButtonWrite", "ToolStripButtonRead", "ToolStripButtonFileSave", "ToolStripButtonFileLoad", "ToolStripButton1WorkingSave", "ToolStripButton1WorkingLoad", "data_Tamb", New Func(Of String)(Function() Customise.VALNOTRA160_MODEL)},
            New Object() {"VALNOTRA160_M", "VALNOTRA160M", "HID:08A1:288", "ToolStripButtonWrite", "ToolStripButtonRead", "ToolStripButtonFileSave", "ToolStripButtonFileLoad", "ToolStripButton1WorkingSave", "ToolStripButton1WorkingLoad", "data_Tamb", New Func(Of String)(Function() Customise.VALNOTRA160_MODEL)},
            New Object() {"VALNOTRA1720ToolStripMenuItem", "VALNOTRA1720T", "HID:088F", "ButtonWrite", "ButtonRead", "SaveDeviceToFileToolStripMenuItem", "WriteFileToDeviceToolStripMenuItem", "SaveMem", "RecallMem", "TempIn_1", New Func(Of String)(Function() Customise.VALNOTRA1720_MODEL)},
            New Object() {"VALNOTRA1720AdvancedToolStripMenuItem", "VALNOTRA1720A", "HID:088F", "Write", "Read", "SaveDeviceToFileToolStripMenuItem", "WriteFileToDeviceToolStripMenuItem", "Mem", "RecallMem", "Sensor_1", New Func(Of String)(Function() Customise.VALNOTRA1720_MODEL)},
            New Object() {"VALNOTRA1750ToolStripMenuItem", "VALNOTRA1750", "HID:0866", "ToolStripButtonWrite", "ToolStripButtonRead", "ToolStripButtonFileSave", "ToolStripButtonFileLoad", "ToolStripButton1WorkingSave", "ToolStripButton1WorkingLoad", "lblIn1Signal", New Func(Of String)(Function() Customise.VALNOTRA1750_MODEL)},
            New Object() {"VALNOTRA1750AdvancedToolStripMenuItem", "VALNOTRA1750_M", "HID:0866", "ToolStripButtonWrite", "ToolStripButtonRead", "ToolStripButtonFileSave", "ToolStripButtonFileLoad", "ToolStripButton1WorkingSave", "ToolStripButton1WorkingLoad", "lblIn1Signal", New Func(Of String)(Function() Customise.VALNOTRA1750_MODEL & "Adv")}}
    End Function

    Public Shared Function HidScreenNames() As IEnumerable(Of Object())
        Return HidScreens().Select(Function(s) New Object() {s(1)})
    End Function

    ''' <summary>The tag box of each channel.</summary>
    Private Shared Function Tags(ByVal form As Form) As Control()
        Return {"txtTagNumber1", "txtTagNumber2"}.Where(Function(n) form.GetType().GetProperty(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) IsNot Nothing).Select(Function(n) Field(Of Control)(form, n)).ToArray()
    End Function

    ''' <summary>Writes text and the channel number into each tag box ("" clears them).</summary>
    Private Shared Sub Mark(ByVal form As Form, ByVal text As String)
        Dim boxes As Control() = Tags(form)
        For i As Integer = 0 To boxes.Length - 1
            boxes(i).Text = If(text = "", "", text & (i + 1))
        Next
    End Sub

    Private Shared Function Marked(ByVal form As Form, ByVal text As String) As Boolean
        Dim boxes As Control() = Tags(form)
        Return boxes.Length > 0 AndAlso Enumerable.Range(0, boxes.Length).All(Function(i) boxes(i).Text.Trim() = text & (i + 1))
    End Function

    ''' <summary>Write sends the editor's tag of each channel to the device; Read brings back what the device holds.
    ''' From the freshly attached device no range dialog comes up.</summary>
    <Theory>
    <MemberData(NameOf(HidScreenNames))>
    Public Sub Hid_screen_writes_its_configuration_and_reads_it_back(ByVal screen As String)
        Dim s = HidScreens().Single(Function(x) x(1).Equals(screen))
        OnHidScreen(screen, Sub(form)
                                Mark(form, "TAG ")
                                Click(form, s(3))
                                StartTests.Pump(Function() False, 1000)
                                Mark(form, "")
                                Click(form, s(4))
                                Assert.True(StartTests.Pump(Function() Marked(form, "TAG ")), String.Join(",", Tags(form).Select(Function(t) t.Text)))
                                Assert.DoesNotContain(StartTests.Closed, Function(c) c.Contains("same value"))
                            End Sub)
    End Sub

    ''' <summary>A write the HID link does not take is not reported as sent, and the cursor comes back.</summary>
    <Theory>
    <MemberData(NameOf(HidScreenNames))>
    Public Sub Hid_screen_does_not_report_a_failed_write_as_sent(ByVal screen As String)
        Dim s = HidScreens().Single(Function(x) x(1).Equals(screen))
        OnHidScreen(screen, Sub(form)
                                HIDDLLInterface.Attach(Nothing)
                                Click(form, s(3))
                                Assert.DoesNotContain(StartTests.Closed, Function(c) c.Contains("Successfully Sent"))
                                Assert.Equal(Cursors.Default, form.Cursor)
                            End Sub)
    End Sub

    ''' <summary>Saves the editor's tags with save (a file through Welcome's dialog, or the quick slot) and
    ''' brings them back with load after they were cleared and the cleared configuration written.</summary>
    Private Shared Sub SavesAndLoads(ByVal screen As String, ByVal save As String, ByVal load As String, ByVal file As String)
        Dim s = HidScreens().Single(Function(x) x(1).Equals(screen))
        OnHidScreen(screen, Sub(form)
                                Mark(form, "FILE ")
                                StartTests.FileAnswer = file
                                Click(form, save)
                                Mark(form, "")
                                Click(form, s(3))
                                StartTests.Pump(Function() False, 1000)
                                StartTests.FileAnswer = file
                                Click(form, load)
                                Assert.True(Marked(form, "FILE "), String.Join(",", Tags(form).Select(Function(t) t.Text)))
                                Assert.DoesNotContain(StartTests.Closed, Function(c) c.Contains("same value"))
                            End Sub)
    End Sub

    <Theory>
    <MemberData(NameOf(HidScreenNames))>
    Public Sub Hid_screen_saves_its_configuration_to_a_file_and_loads_it(ByVal screen As String)
        Dim s = HidScreens().Single(Function(x) x(1).Equals(screen))
        Dim file As String = "/tmp/hidmod_" & screen & ".xml"
        IO.File.Delete(file)
        SavesAndLoads(screen, s(5), s(6), file)
        Assert.True(IO.File.Exists(file))
    End Sub

    <Theory>
    <MemberData(NameOf(HidScreenNames))>
    Public Sub Hid_screen_keeps_its_configuration_in_quick_memory(ByVal screen As String)
        Dim s = HidScreens().Single(Function(x) x(1).Equals(screen))
        SavesAndLoads(screen, s(7), s(8), Nothing)
    End Sub

    ''' <summary>VALNOTRA160's channel button switches to dual and back, and the auto test runs the mode shown.</summary>
    <Fact>
    Public Sub VALNOTRA160_channel_button_sets_the_mode_it_shows()
        OnScreen("VALNOTRA160_mA", "VALNOTRA160", Sub(form)
                                                      For Each mode In {" Dual Channel", " Single Channel"}
                                                          Click(form, "channel_select")
                                                          Assert.Equal(mode, form.GetType().GetField("CHANNELS", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(form))
                                                      Next
                                                  End Sub)
    End Sub

    ''' <summary>Once the device holds the editor's configuration, Read Data shows its live input.</summary>
    <Theory>
    <MemberData(NameOf(HidScreenNames))>
    Public Sub Hid_screen_shows_the_live_readings(ByVal screen As String)
        Dim s = HidScreens().Single(Function(x) x(1).Equals(screen))
        OnHidScreen(screen, Sub(form)
                                Click(form, s(3))
                                StartTests.Pump(Function() False, 1000)
                                Dim reading As Control = Field(Of Control)(form, s(9))
                                reading.Text = ""
                                Click(form, "READPROCESS")
                                Assert.True(StartTests.Pump(Function() Val(reading.Text) >= 19 AndAlso Val(reading.Text) <= 21), reading.Text)
                            End Sub)
    End Sub

    ''' <summary>Record opens the monitor panel; START writes the Logger CSV: its header and the readings.</summary>
    <Theory>
    <MemberData(NameOf(HidScreenNames))>
    Public Sub Hid_screen_records_the_readings(ByVal screen As String)
        Dim s = HidScreens().Single(Function(x) x(1).Equals(screen))
        Dim log As String = Logger.LogFilePath(CType(s(10), Func(Of String))(), Customise.Supplier_Name)
        IO.File.Delete(log)
        OnHidScreen(screen, Sub(form)
                                Click(form, "ToolStripButtonScan")
                                Click(form, "ButtonScreen")
                                Assert.True(StartTests.Pump(Function() IO.File.Exists(log) AndAlso IO.File.ReadAllLines(log).Length >= 2))
                                Click(form, "ButtonHalt")
                            End Sub)
        Dim rows As String() = IO.File.ReadAllLines(log)
        Assert.StartsWith("Date/Time,Event,", rows(0))
        Assert.Equal("0", rows(1).Split(","c)(1))
    End Sub

    ''' <summary>With the calibration flag set (as Settings > Reserved Functions sets it), runs act on the
    ''' screen's calibration panel, opened by its CAL button.</summary>
    Private Shared Sub OnCalibration(ByVal screen As String, ByVal act As Action(Of Form))
        Customise.CALIBRATION_ON = True
        Try
            OnHidScreen(screen, Sub(form)
                                    Answered(form, "Calibration")
                                    Assert.True(Field(Of Control)(form, "PanelCalibration").Visible)
                                    act(form)
                                End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    ''' <summary>The CAL button stays hidden without the calibration flag.</summary>
    <Theory>
    <InlineData("VALNOTRA160")>
    <InlineData("VALNOTRA1720T")>
    <InlineData("VALNOTRA1750")>
    Public Sub Calibration_is_hidden_without_the_calibration_flag(ByVal screen As String)
        OnHidScreen(screen, Sub(form) Assert.False(Field(Of ToolStripItem)(form, "Calibration").Visible))
    End Sub

    ''' <summary>A preset drives the output, the sample measured there is stored as its calibration point,
    ''' and READ CAL shows it from the device.</summary>
    <Theory>
    <InlineData("VALNOTRA160", "PresetCH1_4mA", 11605, "CalCH1_4mA", "txtCalSample", "4.050", "TxtCalData_4mA_CH1")>
    <InlineData("VALNOTRA160V", "Preset_0V", 11605, "CalCH1_0V", "txtCalSample", "0.050", "TxtCalData_4mA_CH1")>
    <InlineData("VALNOTRA1720T", "ButtonPreset20mAOut", 16063, "ButtonCal20mA_1", "txtCalSample_1", "20.100", "TxtCalData_19_5mA_1")>
    <InlineData("VALNOTRA1750", "ButtonPreset20mAOut", 16063, "ButtonCal20mA_1", "txtCalSample_1", "20.100", "TxtCalData_19_5mA_1")>
    Public Sub Output_calibration_point_is_stored_in_the_device(ByVal screen As String, ByVal preset As String, ByVal count As Single, ByVal cal As String, ByVal sample As String, ByVal value As String, ByVal shown As String)
        OnCalibration(screen, Sub(form)
                                  Answered(form, preset)
                                  Assert.Equal(count, HIDDLLInterface.Preset(0))
                                  Field(Of Control)(form, sample).Text = value
                                  Answered(form, cal)
                                  Field(Of Control)(form, shown).Text = ""
                                  Answered(form, "cmdReadCal")
                                  Assert.True(StartTests.Pump(Function() Field(Of Control)(form, shown).Text = value), Field(Of Control)(form, shown).Text)
                              End Sub)
    End Sub

    ''' <summary>VALNOTRA1750: a cal button clicked with the sample box empty only fills in the default; the
    ''' device keeps the point measured before.</summary>
    <Fact>
    Public Sub VALNOTRA1750_empty_sample_box_writes_no_calibration_point()
        OnCalibration("VALNOTRA1750", Sub(form)
                                          Answered(form, "ButtonPreset20mAOut")
                                          Field(Of Control)(form, "txtCalSample_1").Text = "20.100"
                                          Answered(form, "ButtonCal20mA_1")
                                          Answered(form, "ButtonPreset20mAOut")
                                          Field(Of Control)(form, "txtCalSample_1").Text = ""
                                          Answered(form, "ButtonCal20mA_1")
                                          Field(Of Control)(form, "TxtCalData_19_5mA_1").Text = ""
                                          Answered(form, "cmdReadCal")
                                          Assert.True(StartTests.Pump(Function() Field(Of Control)(form, "TxtCalData_19_5mA_1").Text = "20.100"), Field(Of Control)(form, "TxtCalData_19_5mA_1").Text)
                                      End Sub)
    End Sub

    ''' <summary>A range button writes the range's defaults, a point button has the device measure its input
    ''' there; READ CAL shows the measurement.</summary>
    <Theory>
    <InlineData("VALNOTRA1720T", "ButtonCalResistanceIn", "ButtonCal_300R", "txt500RCal_1")>
    <InlineData("VALNOTRA1750", "ButtonCalCurrentIn", "ButtonCal20mAIn_1", "txt20mACal_1")>
    Public Sub Input_self_calibration_is_measured_by_the_device(ByVal screen As String, ByVal range As String, ByVal point As String, ByVal shown As String)
        OnCalibration(screen, Sub(form)
                                  Answered(form, range)
                                  StartTests.Pump(Function() False, 1000)
                                  Answered(form, point)
                                  Answered(form, "cmdReadCal")
                                  Dim box As Control = Field(Of Control)(form, shown)
                                  Assert.True(StartTests.Pump(Function() Val(box.Text) >= 19 AndAlso Val(box.Text) <= 21), box.Text)
                              End Sub)
    End Sub

    ''' <summary>The serial number and calibration date set on the panel are read back from the device.</summary>
    <Theory>
    <InlineData("VALNOTRA1720T")>
    <InlineData("VALNOTRA1750")>
    Public Sub Serial_number_and_cal_date_are_kept_by_the_device(ByVal screen As String)
        OnCalibration(screen, Sub(form)
                                  Dim serial As NumericUpDown = Field(Of NumericUpDown)(form, "SerialNumber")
                                  serial.Value = 123456
                                  Answered(form, "SetSerialNumber")
                                  Answered(form, "SetCalDate")
                                  serial.Value = 100000
                                  Field(Of Control)(form, "lblCalDate").Text = ""
                                  Answered(form, "ReadInfo")
                                  Assert.True(StartTests.Pump(Function() serial.Value = 123456))
                                  Assert.StartsWith("Cal Date " & Today.ToShortDateString(), Field(Of Control)(form, "lblCalDate").Text)
                              End Sub)
    End Sub

    Private Shared Property Shown(ByVal c As Control) As String
        Get
            Return If(TypeOf c Is NumericUpDown, CType(c, NumericUpDown).Value.ToString("0.0"), c.Text.Trim())
        End Get
        Set(ByVal value As String)
            If TypeOf c Is NumericUpDown Then CType(c, NumericUpDown).Value = CDec(value) Else c.Text = value
        End Set
    End Property

    ''' <summary>FACTORY RESET writes the editor's defaults to the device in place of its configuration.</summary>
    <Theory>
    <InlineData("VALNOTRA160", "HumidityOffset", "2.5")>
    <InlineData("VALNOTRA160V", "HumidityOffset", "2.5")>
    <InlineData("VALNOTRA1720T", "txtTagNumber1", "OLD")>
    <InlineData("VALNOTRA1750", "txtTagNumber1", "OLD")>
    Public Sub Factory_reset_writes_the_defaults(ByVal screen As String, ByVal setting As String, ByVal changed As String)
        Dim s = HidScreens().Single(Function(x) x(1).Equals(screen))
        OnCalibration(screen, Sub(form)
                                  Dim c As Control = Field(Of Control)(form, setting)
                                  Shown(c) = changed
                                  Answered(form, s(3))
                                  Answered(form, "ButtonFactoryReset")
                                  Dim defaults As String = Shown(c)
                                  Assert.NotEqual(Shown(c), changed)
                                  Shown(c) = changed
                                  Answered(form, s(4))
                                  Assert.True(StartTests.Pump(Function() Shown(c) = defaults), Shown(c))
                              End Sub)
    End Sub

    ''' <summary>With the simulated VALNOTRA1700 (or another unit name it answers to) attached, opens the
    ''' screen from its menu item and waits until it has found the device.</summary>
    Private Shared Sub On1700(ByVal act As Action(Of VALNOTRA1700), Optional ByVal device As String = "VALNOTRA1700")
        SimDevice.Attach(device)
        Try
            OnScreen("VALNOTRA1700", "VALNOTRA1700", Sub(f)
                                                     Dim form As VALNOTRA1700 = CType(f, VALNOTRA1700)
                                                     Assert.True(StartTests.Pump(Function() form.ToolStripButtonWrite.Enabled))
                                                     act(form)
                                                 End Sub)
        Finally
            SimDevice.Attach(Nothing)
        End Try
    End Sub

    ''' <summary>The first Read shows a new unit's factory set; an edited tag, set point and units written to the
    ''' device come back on Read after the editor was changed.</summary>
    <Theory>
    <InlineData("VALNOTRA1700")>
    <InlineData("DIN_UNIV")>
    <InlineData("KOS1700")>
    Public Sub VALNOTRA1700_writes_its_configuration_and_reads_it_back(ByVal device As String)
        On1700(Sub(form)
                   form.TextBoxTag.Text = "OLD"
                   form.ToolStripButtonRead.PerformClick()
                   Assert.Equal("", form.TextBoxTag.Text.Trim())
                   Assert.Equal(-200D, form.NumericUpDownLowSignal.Value)
                   form.ComboBoxInputUnits.SelectedIndex = 1
                   form.TextBoxTag.Text = "DIN-1700-X"
                   form.NumUpDownSetpoint1.Value = 125
                   form.ToolStripButtonWrite.PerformClick()
                   form.ComboBoxInputUnits.SelectedIndex = 0
                   form.TextBoxTag.Text = ""
                   form.NumUpDownSetpoint1.Value = 0
                   form.ToolStripButtonRead.PerformClick()
                   Assert.Equal(1, form.ComboBoxInputUnits.SelectedIndex)
                   Assert.Equal("DIN-1700-X", form.TextBoxTag.Text.Trim())
                   Assert.Equal(125D, form.NumUpDownSetpoint1.Value)
                   Assert.Equal(device, Globals.dserial)
                   Assert.DoesNotContain(StartTests.Closed, Function(c) c.Contains("did not work"))
               End Sub, device)
    End Sub

    ''' <summary>After the first Read, file save and load, then M+ and M: each brings back the units saved after
    ''' they were changed.</summary>
    <Fact>
    Public Sub VALNOTRA1700_saves_to_a_file_and_to_quick_memory()
        Dim file As String = "/tmp/hidmod_VALNOTRA1700.xml"
        IO.File.Delete(file)
        On1700(Sub(form)
                   form.ToolStripButtonRead.PerformClick()
                   For Each pair In {(form.ToolStripButtonFileSave, form.ToolStripButtonFileLoad), (form.ToolStripButtonWorkingSave, form.ToolStripButtonWorkingLoad)}
                       form.ComboBoxInputUnits.SelectedIndex = 2
                       StartTests.FileAnswer = file
                       pair.Item1.PerformClick()
                       form.ComboBoxInputUnits.SelectedIndex = 0
                       StartTests.FileAnswer = file
                       pair.Item2.PerformClick()
                       Assert.Equal(2, form.ComboBoxInputUnits.SelectedIndex)
                   Next
               End Sub)
        Assert.True(IO.File.Exists(file))
    End Sub

    <Fact>
    Public Sub VALNOTRA1700_shows_the_live_reading_and_records_it()
        Dim log As String = Logger.LogFilePath(Customise.VALNOTRA1700_MODEL, Customise.Supplier_Name)
        IO.File.Delete(log)
        On1700(Sub(form)
                   form.ToolStripButtonReadProcess.PerformClick()
                   Assert.InRange(Val(form.elec_value.Text), 19, 21)
                   form.ToolStripButtonScan.PerformClick()
                   form.ButtonScreen.PerformClick()
                   Assert.True(form.Timerscan.Enabled)
                   form.ButtonHalt.PerformClick()
                   Assert.False(form.Timerscan.Enabled)
               End Sub)
        Dim rows As String() = IO.File.ReadAllLines(log)
        Assert.Equal(2, rows.Length)
        Assert.StartsWith("Date/Time,Event,Signal", rows(0))
        Assert.InRange(Val(rows(1).Split(","c)(2)), 19, 21)
    End Sub

    ''' <summary>Behind the calibration flag: the 200 mV self-calibration sets its range, has the device measure
    ''' the input, and READ CAL shows the point; FACTORY RESET writes the factory set.</summary>
    <Fact>
    Public Sub VALNOTRA1700_self_calibrates_and_resets_to_the_factory_set()
        Customise.CALIBRATION_ON = True
        Try
            On1700(Sub(form)
                       form.Calibration.PerformClick()
                       Assert.True(form.PanelCal.Visible)
                       form.ButtonCAL200mV.PerformClick()
                       form.cmdReadCal.PerformClick()
                       Assert.InRange(Val(form.txtCal200mV.Text), 19, 21)
                       Assert.Equal(2, form.ComboBoxInputType.SelectedIndex)
                       form.ButtonFactoryReset.PerformClick()
                       form.ComboBoxInputUnits.SelectedIndex = 2
                       form.ToolStripButtonRead.PerformClick()
                       Assert.Equal(1, form.ComboBoxInputType.SelectedIndex)
                       Assert.Equal(0, form.ComboBoxInputUnits.SelectedIndex)
                   End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    ''' <summary>Read Device reads the VALNOTRA2000's registers through the Modbus cable and shows its settings.</summary>
    <Fact>
    Public Sub VALNOTRA2000_reads_its_registers()
        SimDevice.Attach("MODCON")
        SimDevice.Memory(2 * 127 + 1) = 1
        Try
            OnScreen("VELNOTRO", "VALNOTRA2000", Sub(f)
                                                     Dim form As VALNOTRA2000 = CType(f, VALNOTRA2000)
                                                     Assert.True(StartTests.Pump(Function() form.ToolStripButtonRead.Enabled))
                                                     form.ToolStripButtonRead.PerformClick()
                                                     Assert.Equal(1D, form.Ud_Device_Number.Value)
                                                     Assert.Equal(1, form.cbo_No_Wire.SelectedIndex)
                                                 End Sub)
        Finally
            SimDevice.Memory(2 * 127 + 1) = 0
            SimDevice.Attach(Nothing)
        End Try
    End Sub

    ''' <summary>The calibration read from the device is saved to a file; after the device was calibrated
    ''' again, loading the file shows the saved calibration.</summary>
    <Theory>
    <InlineData("VALNOTRA160", "SaveCal", "LoadCal", "PresetCH1_4mA", "CalCH1_4mA", "txtCalSample", "4.050", "4.100", "TxtCalData_4mA_CH1")>
    <InlineData("VALNOTRA160V", "SaveCal", "LoadCal", "Preset_0V", "CalCH1_0V", "txtCalSample", "0.050", "0.100", "TxtCalData_4mA_CH1")>
    <InlineData("VALNOTRA1720T", "saveCalToHex", "LoadCalFromHex", "ButtonPreset20mAOut", "ButtonCal20mA_1", "txtCalSample_1", "20.100", "20.200", "TxtCalData_19_5mA_1")>
    <InlineData("VALNOTRA1750", "saveCalToHex", "LoadCalFromHex", "ButtonPreset20mAOut", "ButtonCal20mA_1", "txtCalSample_1", "20.100", "20.200", "TxtCalData_19_5mA_1")>
    Public Sub Calibration_is_saved_to_a_file_and_loaded(ByVal screen As String, ByVal save As String, ByVal load As String, ByVal preset As String, ByVal cal As String, ByVal sample As String, ByVal value As String, ByVal other As String, ByVal shown As String)
        Dim file As String = "/tmp/hidmod_" & screen & ".hex"
        IO.File.Delete(file)
        OnCalibration(screen, Sub(form)
                                  For Each v As String In {value, other}
                                      Answered(form, preset)
                                      Field(Of Control)(form, sample).Text = v
                                      Answered(form, cal)
                                      Answered(form, "cmdReadCal")
                                      Assert.Equal(v, Field(Of Control)(form, shown).Text)
                                      StartTests.FileAnswer = file
                                      If v = value Then Answered(form, save)
                                  Next
                                  StartTests.FileAnswer = file
                                  Answered(form, load)
                                  Assert.Equal(value, Field(Of Control)(form, shown).Text)
                              End Sub)
        Assert.True(IO.File.Exists(file))
    End Sub

    ''' <summary>Input type and mode rules of the VALNOTRA1750 editor: in splitter mode input 1 drives both
    ''' outputs, so its type relabels both ranges and input 2 is hidden; in dual channel mode input 2 shows and
    ''' input 1's type relabels only range 1.</summary>
    <Fact>
    Public Sub VALNOTRA1750_ranges_follow_the_input_type_and_mode()
        OnHidScreen("VALNOTRA1750", Sub(f)
                                        Dim form As VALNOTRA1750 = CType(f, VALNOTRA1750)
                                        form.RadioButtonSplitter.Checked = True
                                        form.RadButtIn1mA.Checked = True
                                        form.RadButtIn1Volts.Checked = True
                                        Assert.Equal("Range 2 in Volts", form.lblInfo_Output_2_range.Text)
                                        Assert.False(form.RadButtIn2mA.Visible)
                                        form.RadioButtonDualChannel.Checked = True
                                        Dim range2 As String = form.lblInfo_Output_2_range.Text
                                        form.RadButtIn1mA.Checked = True
                                        Assert.Equal("Range 1 in mA", form.lblInfo_Output_1_range.Text)
                                        Assert.Equal(range2, form.lblInfo_Output_2_range.Text)
                                        Assert.True(form.RadButtIn2mA.Visible)
                                    End Sub)
    End Sub

    ''' <summary>VALNOTRA1750 writes each channel's load compensation with its configuration.</summary>
    <Fact>
    Public Sub VALNOTRA1750_load_compensation_reaches_the_device()
        OnHidScreen("VALNOTRA1750", Sub(form)
                                        Field(Of NumericUpDown)(form, "ValueLoadComCH1").Value = 500
                                        Field(Of NumericUpDown)(form, "ValueLoadComCH2").Value = 600
                                        Click(form, "ToolStripButtonWrite")
                                        StartTests.Pump(Function() False, 1000)
                                        Field(Of NumericUpDown)(form, "ValueLoadComCH1").Value = 10
                                        Field(Of NumericUpDown)(form, "ValueLoadComCH2").Value = 10
                                        Click(form, "ToolStripButtonRead")
                                        Assert.True(StartTests.Pump(Function() Field(Of NumericUpDown)(form, "ValueLoadComCH1").Value = 500 AndAlso Field(Of NumericUpDown)(form, "ValueLoadComCH2").Value = 600))
                                    End Sub)
    End Sub

    ''' <summary>VALNOTRA1720 Advanced reads the configuration switch first: when it differs from the position
    ''' the screen knows (none: the device was not read on connecting), No stops the read (the editor is not
    ''' filled); Yes reads on.</summary>
    <Fact>
    Public Sub VALNOTRA1720A_reads_only_after_the_switch_position_is_confirmed()
        HIDDLLInterface.Attach("HID:088F")
        StartTests.Reply = DialogResult.No
        Try
            OnScreen("VALNOTRA1720AdvancedToolStripMenuItem", "VALNOTRA1720A", Sub(f)
                                                      Dim form As VALNOTRA1720A = CType(f, VALNOTRA1720A)
                                                      Assert.True(StartTests.Pump(Function() form.Read.Enabled))
                                                      StartTests.Pump(Function() False, 1000)
                                                      StartTests.Reply = DialogResult.No
                                                      form.txtTagNumber1.Text = "KEEP"
                                                      form.Read.PerformClick()
                                                      Assert.True(StartTests.Pump(Function() StartTests.Closed.Any(Function(c) c.Contains("Please ensure the Configuration switch"))))
                                                      StartTests.Pump(Function() False, 500)
                                                      Assert.Equal("KEEP", form.txtTagNumber1.Text)
                                                      StartTests.Reply = DialogResult.Yes
                                                      form.Read.PerformClick()
                                                      Assert.True(StartTests.Pump(Function() form.txtTagNumber1.Text <> "KEEP"))
                                                  End Sub)
        Finally
            HIDDLLInterface.Attach(Nothing)
        End Try
    End Sub

    ''' <summary>VALNOTRA1720 Basic writes channel 2 as channel 1: trim offset 12 and the trip test off, read back from the device.</summary>
    <Fact>
    Public Sub VALNOTRA1720T_writes_channel_2_with_trim_12_and_the_trip_test_off()
        OnHidScreen("VALNOTRA1720T", Sub(form)
                                         Answered(form, "ButtonWrite")
                                         Globals.DATA_2.outAnaInt(2) = 9
                                         Click(form, "ButtonRead")
                                         Assert.True(StartTests.Pump(Function() Globals.DATA_2.outAnaInt(2) <> 9))
                                         Assert.Equal(0, CInt(Globals.DATA_2.outAnaInt(2)))
                                         Assert.Equal(12.0, CDbl(Globals.DATA_2.outAnaValue(3)))
                                     End Sub)
    End Sub

    <Fact>
    Public Sub VALNOTRA1700_help_names_where_the_manual_is()
        On1700(Sub(form)
                   form.ToolStripButtonHelp.PerformClick()
                   Assert.Contains(StartTests.Closed, Function(c) c.Contains("user manual"))
               End Sub)
    End Sub

    ''' <summary>Quick Connect with a VALNOTRA1720 or 1750 attached offers its basic and advanced screens: each
    ''' button opens its own.</summary>
    <Theory>
    <InlineData("HID:088F", "VALNOTRA1720_Selection_Dialog", "butBasic", "VALNOTRA1720T")>
    <InlineData("HID:088F", "VALNOTRA1720_Selection_Dialog", "butAdvanced", "VALNOTRA1720A")>
    <InlineData("HID:0866", "VALNOTRA1750_Selection_Dialog", "butBasic", "VALNOTRA1750")>
    <InlineData("HID:0866", "VALNOTRA1750_Selection_Dialog", "butAdvanced", "VALNOTRA1750_M")>
    Public Sub Quick_connect_offers_the_HID_conditioner_screens(ByVal device As String, ByVal dialog As String, ByVal button As String, ByVal screen As String)
        HIDDLLInterface.Attach(device)
        SysaRex.My.MyProject.Forms.Welcome.Enabled = True
        Try
            OnType(dialog, Sub() SysaRex.My.MyProject.Forms.Welcome.QuickSelect.PerformClick(),
                   Sub(d) OnType(screen, Sub() Field(Of Button)(d, button).PerformClick(), Sub(s) Assert.True(s.Visible)))
        Finally
            HIDDLLInterface.Attach(Nothing)
        End Try
    End Sub

    <Theory>
    <InlineData("VALNOTRA1700")>
    <InlineData("DIN_UNIV")>
    <InlineData("KOS1700")>
    Public Sub Quick_connect_opens_the_VALNOTRA1700(ByVal device As String)
        SimDevice.Attach(device)
        SysaRex.My.MyProject.Forms.Welcome.Enabled = True
        Try
            OnType("VALNOTRA1700", Sub() SysaRex.My.MyProject.Forms.Welcome.QuickSelect.PerformClick(),
                   Sub(s) Assert.True(StartTests.Pump(Function() CType(s, VALNOTRA1700).ToolStripButtonWrite.Enabled)))
        Finally
            SimDevice.Attach(Nothing)
        End Try
    End Sub

End Class
