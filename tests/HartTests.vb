' Jobs of the HART transmitter screens (VALNOTRA210, 210ATEX, 310, 310ATEX, 315, 320ATEX, 1615) from Welcome,
' against the simulated HART device Quick Connect routes to each screen.
Public Class HartTests

    ''' <summary>Menu item, screen, simulated device and "don't show" ground-loop setting of each HART screen.</summary>
    Public Shared Function Screens() As IEnumerable(Of Object())
        Return {New Object() {"VALNOTRA210ToolStripMenuItem", "VALNOTRA210", "USB_HEAD", "VALNOTRA210Alert"},
                New Object() {"VALNOTRA210XToolStripMenuItem", "VALNOTRA210ATEX", "ATEX_CONFIG:1", "VALNOTRA210XAlert"},
                New Object() {"VALNOTRA310ToolStripMenuItem", "VALNOTRA310", "HART_HEAD", "VALNOTRA310Alert"},
                New Object() {"VALNOTRA310XToolStripMenuItem", "VALNOTRA310ATEX", "ATEX_CONFIG:2", "VALNOTRA310XAlert"},
                New Object() {"VALNOTRA315ToolStripMenuItem", "VALNOTRA315", "HART_DIN", "VALNOTRA315Alert"},
                New Object() {"VALNOTRA320ToolStripMenuItem", "VALNOTRA320ATEX", "ATEX_CONFIG:3", "VALNOTRA320Alert"},
                New Object() {"VALNOTRA1615ToolStripMenuItem", "VALNOTRA1615", "USB_DIN_TX", "VALNOTRA1615Alert"}}
    End Function

    ''' <summary>A control, tool strip item or other member of a form, by name.</summary>
    Friend Shared Function Member(ByVal owner As Object, ByVal name As String) As Object
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Dim p = owner.GetType().GetProperty(name, flags)
        Return If(p IsNot Nothing, p.GetValue(owner), owner.GetType().GetField(name, flags).GetValue(owner))
    End Function

    ''' <summary>Clicks a button or tool strip item of a form, its tab page brought to the front first.</summary>
    Private Shared Sub Click(ByVal owner As Object, ByVal name As String)
        Dim item As Object = Member(owner, name)
        If TypeOf item Is Control Then Reveal(item)
        item.PerformClick()
    End Sub

    ''' <summary>Brings a control's tab pages to the front, as a user does before using it.</summary>
    Private Shared Sub Reveal(ByVal c As Control)
        Do While c IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        Loop
    End Sub

    ''' <summary>What the simulated device holds: a float or an int16 at a block address.</summary>
    Private Shared Function Held(ByVal address As Integer) As Single
        Return BitConverter.ToSingle(SimDevice.Memory, address)
    End Function

    Private Shared Function HeldInt(ByVal address As Integer) As Integer
        Return BitConverter.ToInt16(SimDevice.Memory, address)
    End Function

    ''' <summary>The device's tag (packed ASCII at &amp;H5738).</summary>
    Private Shared Function HeldTag() As String
        Return Globals.Packed_To_UnPackedAscii(BitConverter.ToString(SimDevice.Memory, &H5738, 6).Replace("-", "")).Trim()
    End Function

    ''' <summary>Opens screen through its Welcome menu item with device attached and runs act once the screen has
    ''' found the device and read it (its "read device?" prompt answered Yes). The ground-loop warning is ticked off
    ''' unless warn (OnScreen would act while it is open in Load); Nothing leaves the setting as it is. open, when given,
    ''' opens the screen instead of the menu item.</summary>
    Friend Shared Sub OnHart(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String, ByVal act As Action(Of Form), Optional ByVal warn As Boolean? = False, Optional ByVal open As Action = Nothing)
        If warn.HasValue Then SysaRex.My.MySettings.Default(alert) = If(alert = "VALNOTRA320Alert", CObj((Not warn.Value).ToString()), CObj(Not warn.Value))
        SimDevice.Attach(device)
        Try
            Dim t As Type = GetType(Welcome).Assembly.GetType("SysaRex." & screen)
            Dim item As ToolStripMenuItem = If(menu Is Nothing, Nothing, Member(SysaRex.My.MyProject.Forms.Welcome, menu))
            StartTests.Reply = DialogResult.Yes
            Dim ready As Action(Of Form) = Sub(f)
                                               If device IsNot Nothing Then Assert.True(StartTests.Pump(Function() Member(f, "ToolStripButtonWrite").Enabled AndAlso StartTests.Closed.Any(Function(c) c.Contains("read device")), 10000), "device not found")
                                               StartTests.Pump(Function() False, 300)
                                               StartTests.Reply = DialogResult.Yes
                                               act(f)
                                           End Sub
            ' A screen that hid itself instead of closing (an earlier test) leaves Welcome disabled under Mono.
            SysaRex.My.MyProject.Forms.Welcome.Enabled = True
            Try
                GetType(StartTests).GetMethod("OnScreen").MakeGenericMethod(t).Invoke(Nothing, {If(open, New Action(Sub() item.PerformClick())), ready})
            Catch ex As Reflection.TargetInvocationException
                Throw ex.InnerException
            End Try
        Finally
            SimDevice.Attach(Nothing)
        End Try
    End Sub

    ''' <summary>On connecting, the screen reads the device (the editor shows the tag it holds); Write sends the
    ''' editor's tag and PV range to the device and Read brings them back into the editor, with the device's PV
    ''' units (Deg C, unit code 32).</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Reads_the_device_and_writes_the_editor_to_it(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   Assert.Equal(HeldTag(), Member(s, "TextboxTag").Text.Trim())
                   Member(s, "TextboxTag").Text = "TAG42"
                   Member(s, "PVHigh").Value = 250D
                   Click(s, "ToolStripButtonWrite")
                   Assert.Equal("TAG42", HeldTag())
                   Assert.Equal(250.0F, Held(&H5600 + 44))
                   Member(s, "TextboxTag").Text = "OTHER"
                   Member(s, "PVHigh").Value = 120D
                   Click(s, "ToolStripButtonRead")
                   Assert.Equal("TAG42", Member(s, "TextboxTag").Text.Trim())
                   Assert.Equal(250.0, CDbl(Member(s, "PVHigh").Value))
                   Assert.Equal("Deg C", CStr(Member(s, "CboPVUnits").Text).Trim())
               End Sub)
    End Sub

    ''' <summary>Read Live Data shows the process values the device works out: with its input preset to the set
    ''' point, the PV is the set point.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Live_data_shows_the_device_process_values(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   Array.Copy(BitConverter.GetBytes(42.5F), 0, SimDevice.Memory, &H5600 + 4, 4)
                   SimDevice.Memory(&H5600 + 68) = 1
                   Click(s, "ReadLiveData")
                   Assert.StartsWith("42.5", CStr(Member(s, "PV_value").Text))
                   SimDevice.Memory(&H5600 + 68) = 0
               End Sub)
    End Sub


    ''' <summary>File Save writes the editor to the XML file chosen in the save dialog; File Load brings it back.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Saves_and_loads_a_configuration_file(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        Dim file As String = "/tmp/hart_" & screen & ".xml"
        IO.File.Delete(file)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   Member(s, "PVHigh").Value = 350D
                   StartTests.FileAnswer = file
                   Click(s, "ToolStripButtonFileSave")
                   Assert.True(IO.File.Exists(file))
                   Member(s, "PVHigh").Value = 100D
                   StartTests.FileAnswer = file
                   Click(s, "ToolStripButtonFileLoad")
                   Assert.Equal(350.0, CDbl(Member(s, "PVHigh").Value))
               End Sub)
    End Sub

    ''' <summary>M+ keeps the editor in the model's quick-memory slot; M recalls it.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Quick_memory_keeps_and_recalls_the_configuration(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   Member(s, "PVHigh").Value = 450D
                   Click(s, "ToolStripButton1WorkingSave")
                   Member(s, "PVHigh").Value = 100D
                   Click(s, "ToolStripButton1WorkingLoad")
                   Assert.Equal(450.0, CDbl(Member(s, "PVHigh").Value))
               End Sub)
    End Sub

    ''' <summary>The ground-loop warning and connection-diagram window of each screen.</summary>
    Private Shared ReadOnly Warning As New Dictionary(Of String, String) From {
        {"VALNOTRA210", "VALNOTRA310GroundLoopWarning"}, {"VALNOTRA210ATEX", "VALNOTRA310GroundLoopWarning"},
        {"VALNOTRA310", "VALNOTRA310GroundLoopWarning"}, {"VALNOTRA310ATEX", "VALNOTRA310GroundLoopWarning"},
        {"VALNOTRA315", "VALNOTRA1605GroundLoopWarning"}, {"VALNOTRA320ATEX", "VALNOTRA320GroundWarning"},
        {"VALNOTRA1615", "VALNOTRA1605GroundLoopWarning"}}
    Private Shared ReadOnly Diagram As New Dictionary(Of String, String) From {
        {"VALNOTRA210", "VALNOTRA310ConnectionWizard"}, {"VALNOTRA210ATEX", "VALNOTRA310ConnectionWizard"},
        {"VALNOTRA310", "VALNOTRA310ConnectionWizard"}, {"VALNOTRA310ATEX", "VALNOTRA310ConnectionWizard"},
        {"VALNOTRA315", "VALNOTRA315VALNOTRA1615ConnectionWizard"}, {"VALNOTRA320ATEX", "VALNOTRA320ConnectionWizard"},
        {"VALNOTRA1615", "VALNOTRA315VALNOTRA1615ConnectionWizard"}}

    ''' <summary>The ground-loop warning shows as the screen opens from its menu item; once its "don't show" box is
    ''' ticked it is not shown again, until Clear System Defaults. (Each screen is closed once its Load is through,
    ''' Timer1 running again.)</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Ground_loop_warning_stops_once_dont_show_is_ticked(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        StartTests.Start()
        SysaRex.My.MyProject.Forms.Welcome.Enabled = True
        SysaRex.My.MySettings.Default(alert) = If(alert = "VALNOTRA320Alert", CObj("False"), CObj(False))
        Dim shown As Integer = 0
        Dim ticker As New Timer With {.Interval = 50}
        AddHandler ticker.Tick, Sub()
                                    Dim open As Form() = Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToArray()
                                    For Each w In open.Where(Function(x) x.GetType().Name = Warning(screen))
                                        shown += 1
                                        Member(w, "chkDontShowAgain").Checked = True
                                        Click(w, "ButOk")
                                    Next
                                    For Each f In open.Where(Function(x) x.GetType().Name = screen AndAlso Member(x, "Timer1").Enabled)
                                        If Not open.Any(Function(x) x.GetType().Name = Warning(screen)) Then f.Close()
                                    Next
                                End Sub
        ticker.Start()
        Try
            Dim item As ToolStripMenuItem = Member(SysaRex.My.MyProject.Forms.Welcome, menu)
            item.PerformClick()
            Assert.Equal(1, shown)
            Assert.True(CBool(SysaRex.My.MySettings.Default(alert)))
            item.PerformClick()
            Assert.Equal(1, shown)
            CType(Member(SysaRex.My.MyProject.Forms.Welcome, "ClearSystemDefaultsToolStripMenuItem"), ToolStripMenuItem).PerformClick()
            item.PerformClick()
            Assert.Equal(2, shown)
        Finally
            ticker.Stop()
        End Try
    End Sub

    ''' <summary>The Connection Diagram button opens the screen's connection-diagram window.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Connection_diagram_opens(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   Click(s, "ConnectionDiagramButton")
                   Dim window As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(w) w.GetType().Name = Diagram(screen) AndAlso w.Visible)
                   Assert.NotNull(window)
                   window.Close()
               End Sub)
    End Sub

    ''' <summary>Behind Customise.CALIBRATION_ON only: the CAL panel calibrates the input (the 50R point the device
    ''' measures, shown by Read Cal) and the output (preset to 4 mA, then the mA measured on the loop).</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Calibrates_input_and_output_behind_the_calibration_gate(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        Customise.CALIBRATION_ON = False
        OnHart(menu, screen, Nothing, alert, Sub(s) Assert.False(Member(s, "Calibration").Visible))
        Customise.CALIBRATION_ON = True
        Try
            OnHart(menu, screen, device, alert,
                   Sub(s)
                       Click(s, "Calibration")
                       Assert.True(Member(s, "PanelCal").Visible)
                       Click(s, "ButtonCalResistance")
                       Click(s, "ButtonCal50R")
                       Assert.Equal(50.011, Held(&H1880 + 32), 3)
                       Click(s, "cmdReadCal")
                       Assert.Equal("50.011", Member(s, "textCal50R").Text)
                       Click(s, "ButtonPreset0_5mA_1")
                       Assert.Equal(4.0, CDbl(BitConverter.ToSingle(SimDevice.Transact(Framed(4, 100, 0)), 3 + 16)), 3)
                       Member(s, "txtCalSample_1").Text = "4.012"
                       Click(s, "ButtonCal4_0mA_1")
                       Assert.Equal(4.012, Held(&H1880), 3)
                   End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    ''' <summary>A block-protocol request to device address 1 (function, byte count, block address), sealed.</summary>
    Private Shared Function Framed(ByVal func As Byte, ByVal count As Byte, ByVal block As Integer) As Byte()
        Dim f As Byte() = {1, func, count, CByte(block >> 8), CByte(block And &HFF), 0, 0}
        Dim crc As Integer = SimDevice.Crc16(f, 0, 5)
        f(5) = CByte(crc And &HFF) : f(6) = CByte(crc >> 8)
        Return f
    End Function

    ''' <summary>Loop test: "Fixed loop mA" sends the preset output to the device, whose loop then reads that current.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Fixed_loop_current_drives_the_device_output(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   Member(s, "PresetOutputValue").Value = 4D
                   Member(s, "PresetOutputcheckBox").Checked = True
                   Assert.Equal(1, HeldInt(&H5600 + 64))
                   Click(s, "ReadLiveData")
                   Assert.StartsWith("4.000", CStr(Member(s, "mA_value").Text))
                   Member(s, "PresetOutputcheckBox").Checked = False
                   Assert.Equal(0, HeldInt(&H5600 + 64))
               End Sub)
    End Sub

    Public Shared Function TrimScreens() As IEnumerable(Of Object())
        Return Screens().Where(Function(r) {"VALNOTRA310", "VALNOTRA310ATEX", "VALNOTRA315", "VALNOTRA320ATEX"}.Contains(CStr(r(1))))
    End Function

    ''' <summary>With the loop fixed at 4 mA, Trim 4 mA sends the current read on the loop as the device's 4 mA trim.</summary>
    <Theory>
    <MemberData(NameOf(TrimScreens))>
    Public Sub Trims_the_4mA_output(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   Member(s, "PresetOutputValue").Value = 4D
                   Member(s, "PresetOutputcheckBox").Checked = True
                   Click(s, "ReadLiveData")
                   Click(s, "Start_4mA_Trim")
                   Assert.True(Member(s, "Trim4mA").Visible)
                   Member(s, "TrimOutLow").Value = 4.05D
                   Click(s, "Trim4mA")
                   Assert.Equal(4.05, Held(&H5600 + 100), 3)
                   Member(s, "PresetOutputcheckBox").Checked = False
               End Sub)
    End Sub

    Public Shared Function LogScreens() As IEnumerable(Of Object())
        Return Screens().Where(Function(r) CStr(r(1)) <> "VALNOTRA320ATEX")
    End Function

    ''' <summary>Read Log charts the device's log and exports it to the diagnostics-log file chosen; Start New Log
    ''' sends the log period chosen, which starts the device's log again.</summary>
    <Theory>
    <MemberData(NameOf(LogScreens))>
    Public Sub Reads_exports_and_restarts_the_device_log(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        Dim file As String = "/tmp/hart_" & screen & "_log.txt"
        IO.File.Delete(file)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   StartTests.FileAnswer = file
                   Click(s, "ButtonReadLog")
                   Assert.Contains(";Log Period (Seconds) ;" & Held(&H6000 + 2050), IO.File.ReadAllText(file))
                   Assert.True(IO.File.ReadAllLines(file).Length > 150)
                   Member(s, "CboDataLogRate").SelectedIndex = 0
                   Click(s, "ClearLoggedData")
                   Assert.Equal(5.0F, Held(&H6000 + 2050))
               End Sub)
    End Sub

    ''' <summary>Save Transducer Data reads the device and writes its report to the file chosen, the tag date's year
    ''' as the editor shows it (the device's 1/1/2020).</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Exports_the_transducer_data(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        Dim file As String = "/tmp/hart_" & screen & "_data.txt"
        IO.File.Delete(file)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   StartTests.FileAnswer = file
                   Click(s, "SaveAllDataToPC")
                   Assert.True(IO.File.Exists(file), String.Join(" / ", StartTests.Closed))
                   Assert.Contains(HeldTag(), IO.File.ReadAllText(file))
                   If {"VALNOTRA310", "VALNOTRA310ATEX", "VALNOTRA315", "VALNOTRA320ATEX"}.Contains(screen) Then
                       Assert.Equal(2020D, Member(s, "TagDateyear").Value)
                       Assert.Contains(";Tag Date ;1/1/2020", IO.File.ReadAllText(file))
                   End If
               End Sub)
    End Sub

    ''' <summary>Behind Customise.CALIBRATION_ON: "Reset Config to factory default" writes the default configuration
    ''' to the device (its PV range back to 0 - 100).</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Factory_reset_writes_the_defaults_to_the_device(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        Customise.CALIBRATION_ON = True
        Try
            OnHart(menu, screen, device, alert,
                   Sub(s)
                       Member(s, "PVHigh").Value = 333D
                       Click(s, "ToolStripButtonWrite")
                       Assert.Equal(333.0F, Held(&H5600 + 44))
                       Click(s, "Calibration")
                       Click(s, "ButtonFactoryReset")
                       Assert.Equal(100.0F, Held(&H5600 + 44))
                   End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    Public Shared Function IdentityScreens() As IEnumerable(Of Object())
        Return TrimScreens()
    End Function

    ''' <summary>Set sends the transmitter serial number; Write sends the final assembly number, which Read brings
    ''' back.</summary>
    <Theory>
    <MemberData(NameOf(IdentityScreens))>
    Public Sub Writes_the_serial_and_final_assembly_numbers(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   Member(s, "lblSerialNumber_1").Value = 4321D
                   Click(s, "SetSerialNumber")
                   Assert.Equal(4321, SimDevice.Memory(6400 + 66) + 256 * SimDevice.Memory(6400 + 67))
                   Member(s, "FinalAssyNumber").Value = 123456D
                   Click(s, "ToolStripButtonWrite")
                   Assert.Equal(123456, SimDevice.Memory(&H5900) * 65536 + SimDevice.Memory(&H5901) * 256 + SimDevice.Memory(&H5902))
                   Member(s, "FinalAssyNumber").Value = 1D
                   Click(s, "ToolStripButtonRead")
                   Assert.Equal(123456.0, CDbl(Member(s, "FinalAssyNumber").Value))
               End Sub)
    End Sub

    ''' <summary>The sensor type sets up the editor (a dual thermocouple shows sensor B and the thermocouple list; a
    ''' single RTD hides sensor B) and Write sends it to the device.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Sensor_type_sets_up_the_editor_and_goes_to_the_device(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   Reveal(Member(s, "Panel_sensor_b"))
                   Member(s, "CboSelectSensor").SelectedIndex = 11
                   Assert.True(Member(s, "Panel_sensor_b").Visible)
                   Assert.True(Member(s, "Panel_TC_Select").Visible)
                   Click(s, "ToolStripButtonWrite")
                   Assert.Equal(11, HeldInt(&H5600 + 74))
                   Member(s, "CboSelectSensor").SelectedIndex = 4
                   Assert.False(Member(s, "Panel_sensor_b").Visible)
                   Assert.True(Member(s, "Panel_RTD_Ohms_Select").Visible)
                   Click(s, "ToolStripButtonWrite")
                   Assert.Equal(4, HeldInt(&H5600 + 74))
               End Sub)
    End Sub

    ''' <summary>In scaled mode, °F converts the process range from °C (10 - 100 becomes 50 - 212) and sets the PV units to °F.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Fahrenheit_converts_the_process_range(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   Reveal(Member(s, "ScaleOn"))
                   Member(s, "ScaleOn").Checked = True
                   Member(s, "ProfileInLo").Value = 10D
                   Member(s, "ProfileInHi").Value = 100D
                   Click(s, "DegC2DegF")
                   Assert.Equal(50.0, CDbl(Member(s, "ProfileOutLo").Value))
                   Assert.Equal(212.0, CDbl(Member(s, "ProfileOutHi").Value))
                   Assert.Equal(33, Member(s, "CboPVUnits").SelectedIndex)
               End Sub)
    End Sub

    ''' <summary>VALNOTRA1615: scaling off after a scaled range above 0 gives the PV range 0 - 100 back.</summary>
    <Fact>
    Public Sub VALNOTRA1615_scaling_off_after_a_range_above_zero()
        OnHart("VALNOTRA1615ToolStripMenuItem", "VALNOTRA1615", "USB_DIN_TX", "VALNOTRA1615Alert",
               Sub(s)
                   Reveal(Member(s, "ScaleOn"))
                   Member(s, "ScaleOn").Checked = True
                   Member(s, "ProfileOutHi").Value = 300D
                   Member(s, "ProfileOutLo").Value = 200D
                   Member(s, "ScaleOff").Checked = True
                   Assert.Equal(0D, Member(s, "PVLow").Value)
                   Assert.Equal(100D, Member(s, "PVHigh").Value)
               End Sub)
    End Sub

    ''' <summary>Scaling off after scaling on puts the device back in fixed mode (mode byte 0). Over LogScreens: every
    ''' screen but VALNOTRA320ATEX, whose scaling off writes nothing to the device.</summary>
    <Theory>
    <MemberData(NameOf(LogScreens))>
    Public Sub Scaling_off_puts_the_device_in_fixed_mode(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   Reveal(Member(s, "ScaleOn"))
                   Member(s, "ScaleOn").Checked = True
                   Assert.Equal(1, HeldInt(&H5500 + 210))
                   Member(s, "ScaleOff").Checked = True
                   Assert.Equal(0, HeldInt(&H5500 + 210))
               End Sub)
    End Sub

    ''' <summary>Behind Customise.CALIBRATION_ON, resistance calibration sets the device to the 4-wire RTD wiring
    ''' (code 1) that the user is asked to connect.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Resistance_calibration_sets_the_4_wire_wiring(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        Customise.CALIBRATION_ON = True
        Try
            OnHart(menu, screen, device, alert,
                   Sub(s)
                       Click(s, "Calibration")
                       Click(s, "ButtonCalResistance")
                       Assert.True(Member(s, "RadioButton4Wire").Checked)
                       Assert.Equal(1, HeldInt(&H5600 + 66))
                   End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    ''' <summary>Choosing an RTD type loads its table from Lin\Master_Lin and sends it to the device's RTD block.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub RTD_type_sends_its_lin_table_to_the_device(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   Member(s, "Select_RTD_Type").Checked = True
                   Member(s, "cboRTD").SelectedIndex = 1
                   Assert.StartsWith("PT500", Text.Encoding.ASCII.GetString(SimDevice.Memory, &H5300 + 216, 16))
                   Member(s, "cboRTD").SelectedIndex = 0
                   Assert.StartsWith("PT100", Text.Encoding.ASCII.GetString(SimDevice.Memory, &H5300 + 216, 16))
               End Sub)
    End Sub

    ''' <summary>VALNOTRA310 takes its captions from EN_VALNOTRA310: every string resolves to its text at run time and
    ''' the screen shows it.</summary>
    <Fact>
    Public Sub VALNOTRA310_shows_its_EN_VALNOTRA310_strings()
        OnHart("VALNOTRA310ToolStripMenuItem", "VALNOTRA310", Nothing, "VALNOTRA310Alert",
               Sub(s)
                   Dim flags = Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
                   Dim strings = GetType(SysaRex.My.Resources.EN_VALNOTRA310).GetProperties(flags).Where(Function(p) p.PropertyType Is GetType(String)).ToArray()
                   Assert.True(strings.Length > 100)
                   For Each p In strings
                       Assert.False(String.IsNullOrEmpty(CStr(p.GetValue(Nothing))), p.Name)
                   Next
                   Assert.Equal(SysaRex.My.Resources.EN_VALNOTRA310.livedata_sensor_a, Member(s, "lblSensorA").Text)
                   Assert.Equal(SysaRex.My.Resources.EN_VALNOTRA310.tab1_but_connection_diagram, Member(s, "ConnectionDiagramButton").Text)
               End Sub)
    End Sub

    ''' <summary>Quick Connect name, screen, ground-loop setting and ATEX selection-dialog button of each HART device.</summary>
    Public Shared Function QuickConnectDevices() As IEnumerable(Of Object())
        Return {New Object() {"USB_HEAD", "VALNOTRA210", "VALNOTRA210Alert", Nothing},
                New Object() {"HART_HEAD", "VALNOTRA310", "VALNOTRA310Alert", Nothing},
                New Object() {"HART_DIN", "VALNOTRA315", "VALNOTRA315Alert", Nothing},
                New Object() {"USB_DIN_TX", "VALNOTRA1615", "VALNOTRA1615Alert", Nothing},
                New Object() {"ATEX_CONFIG:1", "VALNOTRA210ATEX", "VALNOTRA210XAlert", "valnotra210xButton"},
                New Object() {"ATEX_CONFIG:2", "VALNOTRA310ATEX", "VALNOTRA310XAlert", "valnotra310xButton"},
                New Object() {"ATEX_CONFIG:3", "VALNOTRA320ATEX", "VALNOTRA320Alert", "VALNOTRA320xButton"}}
    End Function

    ''' <summary>Quick Connect opens the screen of the HART device attached (an ATEX lead through the ATEX selection
    ''' dialog), which finds and reads the device.</summary>
    <Theory>
    <MemberData(NameOf(QuickConnectDevices))>
    Public Sub Quick_connect_opens_the_screen_of_the_device(ByVal device As String, ByVal screen As String, ByVal alert As String, ByVal button As String)
        Dim ticker As New Timer With {.Interval = 50}
        AddHandler ticker.Tick, Sub()
                                    For Each d In Application.OpenForms.OfType(Of ATEX_Config_Selection_Dialog)().Where(Function(x) x.Visible).ToArray()
                                        ticker.Stop()
                                        Click(d, button)
                                    Next
                                End Sub
        ticker.Start()
        Try
            Dim welcome As Welcome = SysaRex.My.MyProject.Forms.Welcome
            OnHart(Nothing, screen, device, alert, Sub(s) Assert.Equal(HeldTag(), Member(s, "TextboxTag").Text.Trim()),
                   open:=Sub() welcome.QuickSelect.PerformClick())
        Finally
            ticker.Stop()
        End Try
    End Sub

    ''' <summary>VALNOTRA320(X): Write also sends the display's messages to its display block, and Read brings them back.</summary>
    <Fact>
    Public Sub VALNOTRA320_writes_and_reads_its_display_messages()
        OnHart("VALNOTRA320ToolStripMenuItem", "VALNOTRA320ATEX", "ATEX_CONFIG:3", "VALNOTRA320Alert",
               Sub(s)
                   Member(s, "TextBoxmessage0").Text = "HELLO 320"
                   Click(s, "ToolStripButtonWrite")
                   Assert.StartsWith("HELLO 320", Text.Encoding.ASCII.GetString(SimDevice.Memory, &H6000 + 44, 32))
                   Member(s, "TextBoxmessage0").Text = "OTHER"
                   Click(s, "ToolStripButtonRead")
                   Assert.Equal("HELLO 320", Member(s, "TextBoxmessage0").Text.Trim())
               End Sub)
    End Sub

    ''' <summary>An ATEX lead whose device is another model (its calibration block names the VALNOTRA320) is refused by
    ''' the VALNOTRA210X screen: the user is told which screen to open, and Read and Write stay disabled.</summary>
    <Fact>
    Public Sub VALNOTRA210X_refuses_another_ATEX_model()
        OnHart("VALNOTRA210XToolStripMenuItem", "VALNOTRA210ATEX", Nothing, "VALNOTRA210XAlert",
               Sub(s)
                   SimDevice.Attach("ATEX_CONFIG:3")
                   Assert.True(StartTests.Pump(Function() StartTests.Closed.Any(Function(c) c.Contains("Connected please close form"))))
                   Assert.False(Member(s, "ToolStripButtonRead").Enabled)
               End Sub)
    End Sub

    ''' <summary>File Load brings back the device mask and fixed flag the file holds (identity block &amp;H5700 + 80
    ''' and + 83), which Write then sends to the device.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub File_load_keeps_the_device_mask_and_fixed_flag(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal alert As String)
        Dim file As String = "/tmp/hart_flags_" & screen & ".xml"
        IO.File.Delete(file)
        OnHart(menu, screen, device, alert,
               Sub(s)
                   SimDevice.Memory(&H5700 + 83) = 1
                   Click(s, "ToolStripButtonRead")
                   StartTests.FileAnswer = file
                   Click(s, "ToolStripButtonFileSave")
                   SimDevice.Memory(&H5700 + 83) = 0
                   Click(s, "ToolStripButtonRead")
                   StartTests.FileAnswer = file
                   Click(s, "ToolStripButtonFileLoad")
                   Click(s, "ToolStripButtonWrite")
                   Assert.Equal(4, CInt(SimDevice.Memory(&H5700 + 80)))
                   Assert.Equal(1, CInt(SimDevice.Memory(&H5700 + 83)))
                   SimDevice.Memory(&H5700 + 83) = 0
               End Sub)
    End Sub
End Class
