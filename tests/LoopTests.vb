' Jobs of the screens on the USB loop cable (in-head transmitters, probes and humidity probes), each from
' Welcome's menu item against the simulated loop device of the model code the screen checks
' (stubs/SimDevice.Loop.vb), through the project's own comms code.
Public Class LoopTests

    ''' <summary>Opens screen through Welcome's menu item with the loop device attached and runs act on it once
    ''' the screen has found the cable (its Read/live button enabled).</summary>
    Private Shared Sub OnLoop(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal act As Action(Of Form))
        SimDevice.Attach(device)
        Try
            Dim item As ToolStripMenuItem = Member(Of ToolStripMenuItem)(SysaRex.My.MyProject.Forms.Welcome, menu)
            Dim onScreen = GetType(StartTests).GetMethod("OnScreen").MakeGenericMethod(GetType(Welcome).Assembly.GetType("SysaRex." & screen))
            Dim ready As Action(Of Form) = Sub(f)
                                               Dim found As ToolStripButton = Member(Of ToolStripButton)(f, If(screen = "VALNOTRA203W", "READPROCESS", "ToolStripButtonRead"))
                                               Assert.True(StartTests.Pump(Function() found.Enabled), "loop cable not found")
                                               act(f)
                                           End Sub
            Try
                onScreen.Invoke(Nothing, {New Action(Sub() item.PerformClick()), ready})
            Catch ex As Reflection.TargetInvocationException
                Throw ex.InnerException
            End Try
        Finally
            SimDevice.Attach(Nothing)
        End Try
    End Sub

    ''' <summary>OnLoop behind the calibration gate, the calibration panel opened where the screen has its button.</summary>
    Private Shared Sub OnCalibration(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal act As Action(Of Form))
        Customise.CALIBRATION_ON = True
        Try
            OnLoop(menu, screen, device, Sub(f)
                                             Dim cal As ToolStripButton = Member(Of ToolStripButton)(f, "Calibration")
                                             If cal IsNot Nothing Then Assert.True(cal.Visible) : cal.PerformClick()
                                             act(f)
                                         End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    ''' <summary>A control or other member of a form by name (Nothing when it has none).</summary>
    Private Shared Function Member(Of T)(ByVal owner As Object, ByVal name As String) As T
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase
        Dim p = owner.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return CType(p.GetValue(owner), T)
        Dim f = owner.GetType().GetField(name, flags)
        Return If(f Is Nothing, Nothing, CType(f.GetValue(owner), T))
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal name As String)
        Dim c As Object = Member(Of Object)(f, name)
        Assert.True(c IsNot Nothing, name)
        c.PerformClick()
    End Sub

    ''' <summary>What the device holds where the editor control of the screen goes: the tag (or the output high
    ''' range) of a TTx200, the high range of a VALNOTRA2XX, the channel 1 high range of a humidity probe.</summary>
    Private Shared Function Held(ByVal device As String, Optional ByVal control As String = "") As String
        Dim code As Integer = CInt(device.Split(":"c)(1))
        If {19, 24, 190, 230}.Contains(code) Then
            Dim c As USB_FTDI.CONFIG_BLOCK
            Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_TTx200_CONFIG("USBCON", c))
            Return If(control = "UpDownOutHigh", Plain(CStr(c.config_output_floats(1))), c.tag_number.Trim())
        ElseIf code >= 161 AndAlso code <= 164 Then
            Dim c As Globals.VALNOTRA160_CONFIG_DATA
            Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_VALNOTRA160_CONFIG("USBCON", c))
            Return Plain(CStr(c.high_ch1_range))
        End If
        Dim d As USB_FTDI.CONFIG_DATA
        Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_VALNOTRA2XX_CONFIG("USBCON", d))
        Return Plain(CStr(d.high_range))
    End Function

    ''' <summary>The editor control's value as text (a number as the shortest text of its value), and a new value put into it.</summary>
    Private Shared Function Shown(ByVal c As Control) As String
        Return Plain(If(TypeOf c Is NumericUpDown, CStr(CType(c, NumericUpDown).Value), c.Text.Trim()))
    End Function

    Private Shared Function Plain(ByVal s As String) As String
        Return If(IsNumeric(s), CStr(CDbl(s)), s)
    End Function

    Private Shared Function Edit(ByVal c As Control, ByVal k As Integer) As String
        If TypeOf c Is NumericUpDown Then
            Dim box = CType(c, NumericUpDown)
            box.Value = Math.Round(Math.Min(box.Maximum, box.Minimum + 50) - k)
        Else
            c.Text = "LOOP" & k & CInt(Rnd() * 999)
        End If
        Return Shown(c)
    End Function

    Private Shared Sub Clear(ByVal c As Control)
        If TypeOf c Is NumericUpDown Then CType(c, NumericUpDown).Value = CType(c, NumericUpDown).Minimum Else c.Text = ""
    End Sub

    ''' <summary>Menu item, screen, device, editor control, and whether a read brings the editor back from the device.</summary>
    Public Shared Function ConfigScreens() As IEnumerable(Of Object())
        Return {New Object() {"TEMPERATUREToolStripMenuItem1", "TTR_HTR", "USBCON:19", "txtTagNumber1", True},
                New Object() {"PROCESSToolStripMenuItem1", "TTR_PRO", "USBCON:19", "txtTagNumber1", True},
                New Object() {"TTR200V", "TTR_HTR_V", "USBCON:19:V", "txtTagNumber1", True},
                New Object() {"PROCESSToolStripMenuItem3", "HTR_PRO_V", "USBCON:19:V", "txtTagNumber1", True},
                New Object() {"PT100Probe", "HTR_PT100_PROBE", "USBCON:19", "txtTagNumber1", False},
                New Object() {"PT100ProbeVolts", "HTR_PT100_PROBE_V", "USBCON:19:V", "txtTagNumber1", False},
                New Object() {"TEMPERATUREToolStripMenuItem", "TTC_HTC", "USBCON:24", "txtTagNumber1", True},
                New Object() {"PROCESSToolStripMenuItem", "TTC_PRO", "USBCON:24", "txtTagNumber1", True},
                New Object() {"VALNOTRA206TH", "VALNOTRA206TH", "USBCON:190", "txtTagNumber1", True},
                New Object() {"VALNOTRA206CWToolStripMenuItem", "VALNOTRA206CW", "USBCON:230", "txtTagNumber1", True},
                New Object() {"VALNOTRA206P", "VALNOTRA206P", "USBCON:16", "HighRange", True},
                New Object() {"STA206P", "STA206P", "USBCON:16", "HighRange", True},
                New Object() {"VALNOTRA206TC", "VALNOTRA206TC", "USBCON:26", "HighRange", True},
                New Object() {"ThermocoupleProbe", "HTC_PROBE_FRM", "USBCON:26", "HighRange", True},
                New Object() {"VALNOTRA161", "VALNOTRA161", "USBCON:161", "Ch1High", True},
                New Object() {"VALNOTRA161DP", "VALNOTRA161DP", "USBCON:163", "Ch1High", True},
                New Object() {"VALNOTRA162", "VALNOTRA162", "USBCON:162", "Ch1High", True},
                New Object() {"VALNOTRA162DP", "VALNOTRA162DP", "USBCON:164", "Ch1High", True}}
    End Function

    ''' <summary>Write sends the editor to the device; Read brings what the device holds back into the editor.</summary>
    <Theory>
    <MemberData(NameOf(ConfigScreens))>
    Public Sub Configuration_is_written_to_the_device_and_read_back(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal control As String, ByVal readsBack As Boolean)
        OnLoop(menu, screen, device,
               Sub(f)
                   Dim box As Control = Member(Of Control)(f, control)
                   Dim wanted As String = Edit(box, 1)
                   Click(f, "ToolStripButtonWrite")
                   Assert.Equal(wanted, Held(device))
                   If Not readsBack Then Return
                   Clear(box)
                   Click(f, "ToolStripButtonRead")
                   Assert.Equal(wanted, Shown(box))
               End Sub)
    End Sub

    ''' <summary>The first Read of a freshly attached device succeeds and shows what a new unit holds: the title and
    ''' output range of the model's factory configuration, a blank tag.</summary>
    <Theory>
    <InlineData("PROCESSToolStripMenuItem1", "TTR_PRO", "USBCON:19", "Resistance", 10500)>
    <InlineData("PROCESSToolStripMenuItem3", "HTR_PRO_V", "USBCON:19:V", "Resistance", 10500)>
    <InlineData("PROCESSToolStripMenuItem", "TTC_PRO", "USBCON:24", "mV", 205)>
    <InlineData("VALNOTRA206TH", "VALNOTRA206TH", "USBCON:190", "YSI 10KB", 100)>
    <InlineData("VALNOTRA206CWToolStripMenuItem", "VALNOTRA206CW", "USBCON:230", "Slide Wire", 100)>
    Public Sub First_read_of_a_new_device_shows_its_factory_configuration(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal title As String, ByVal high As Double)
        OnLoop(menu, screen, device,
               Sub(f)
                   Member(Of Control)(f, "txtTagNumber1").Text = "EDITED"
                   Member(Of Control)(f, "LBLtITLE").Text = ""
                   Click(f, "ToolStripButtonRead")
                   Assert.Empty(StartTests.Closed)
                   Assert.Equal(title, Member(Of Control)(f, "LBLtITLE").Text.Trim())
                   Assert.Equal(high, CDbl(Member(Of NumericUpDown)(f, "UpDownOutHigh").Value))
                   Assert.Equal("", Shown(Member(Of Control)(f, "txtTagNumber1")))
                   Assert.Equal(CStr(high), Held(device, "UpDownOutHigh"))
               End Sub)
    End Sub

    ''' <summary>The screens with file and quick memory buttons (TTC_PRO has none).</summary>
    Public Shared Function FileScreens() As IEnumerable(Of Object())
        Return ConfigScreens().Where(Function(r) CStr(r(1)) <> "TTC_PRO")
    End Function

    ''' <summary>M+ keeps the editor in the model's quick slot and M brings it back.</summary>
    <Theory>
    <MemberData(NameOf(FileScreens))>
    Public Sub Quick_memory_keeps_and_recalls_the_editor(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal control As String, ByVal readsBack As Boolean)
        OnLoop(menu, screen, device,
               Sub(f)
                   Dim box As Control = Member(Of Control)(f, control)
                   Dim wanted As String = Edit(box, 2)
                   Click(f, "ToolStripButton1WorkingSave")
                   Clear(box)
                   Click(f, "ToolStripButton1WorkingLoad")
                   Assert.Equal(wanted, Shown(box))
               End Sub)
    End Sub

    ''' <summary>Save writes the editor to the file chosen in Welcome's dialog; Open loads it back.</summary>
    <Theory>
    <MemberData(NameOf(FileScreens))>
    Public Sub Configuration_file_saves_and_loads_back(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal control As String, ByVal readsBack As Boolean)
        Dim file As String = "/tmp/loop_" & screen & ".xml"
        IO.File.Delete(file)
        OnLoop(menu, screen, device,
               Sub(f)
                   Dim box As Control = Member(Of Control)(f, control)
                   Dim wanted As String = Edit(box, 3)
                   StartTests.FileAnswer = file
                   Click(f, "ToolStripButtonFileSave")
                   Assert.True(IO.File.Exists(file))
                   Clear(box)
                   StartTests.FileAnswer = file
                   Click(f, "ToolStripButtonFileLoad")
                   Assert.Equal(wanted, Shown(box))
               End Sub)
    End Sub

    ''' <summary>Menu item, screen, device, the live reading label and the range the device's reading lies in.</summary>
    Public Shared Function LiveScreens() As IEnumerable(Of Object())
        Return {New Object() {"TEMPERATUREToolStripMenuItem1", "TTR_HTR", "USBCON:19", "lblOut1Signal", 4, 20},
                New Object() {"PROCESSToolStripMenuItem1", "TTR_PRO", "USBCON:19", "lblOut1Signal", 4, 20},
                New Object() {"TTR200V", "TTR_HTR_V", "USBCON:19:V", "lblOut1Signal", 0, 10},
                New Object() {"PROCESSToolStripMenuItem3", "HTR_PRO_V", "USBCON:19:V", "lblOut1Signal", 0, 10},
                New Object() {"PT100Probe", "HTR_PT100_PROBE", "USBCON:19", "lblOut1Signal", 4, 20},
                New Object() {"PT100ProbeVolts", "HTR_PT100_PROBE_V", "USBCON:19:V", "lblOut1Signal", 0, 10},
                New Object() {"TEMPERATUREToolStripMenuItem", "TTC_HTC", "USBCON:24", "lblOut1Signal", 4, 20},
                New Object() {"PROCESSToolStripMenuItem", "TTC_PRO", "USBCON:24", "lblOut1Signal", 4, 20},
                New Object() {"VALNOTRA206TH", "VALNOTRA206TH", "USBCON:190", "lblOut1Signal", 4, 20},
                New Object() {"VALNOTRA206CWToolStripMenuItem", "VALNOTRA206CW", "USBCON:230", "lblOut1Signal", 4, 20},
                New Object() {"VALNOTRA206P", "VALNOTRA206P", "USBCON:16", "ProcessData", 19, 21},
                New Object() {"STA206P", "STA206P", "USBCON:16", "ProcessData", 19, 21},
                New Object() {"VALNOTRA206TC", "VALNOTRA206TC", "USBCON:26", "ProcessData", 19, 21},
                New Object() {"ThermocoupleProbe", "HTC_PROBE_FRM", "USBCON:26", "ProcessData", 19, 21},
                New Object() {"VALNOTRA203WToolStripMenuItem", "VALNOTRA203W", "USBCON:71", "ProcessData", 19, 21},
                New Object() {"VALNOTRA161", "VALNOTRA161", "USBCON:161", "RH_data", 42, 46},
                New Object() {"VALNOTRA161DP", "VALNOTRA161DP", "USBCON:163", "RH_data", 42, 46},
                New Object() {"VALNOTRA162", "VALNOTRA162", "USBCON:162", "RH_data", 42, 46},
                New Object() {"VALNOTRA162DP", "VALNOTRA162DP", "USBCON:164", "RH_data", 42, 46}}
    End Function

    ''' <summary>With the freshly attached device read, the live reading shows what the device measures.</summary>
    <Theory>
    <MemberData(NameOf(LiveScreens))>
    Public Sub Live_reading_shows_what_the_device_measures(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal label As String, ByVal low As Double, ByVal high As Double)
        OnLoop(menu, screen, device,
               Sub(f)
                   If screen <> "VALNOTRA203W" Then Click(f, "ToolStripButtonRead")
                   Dim shown As Label = Member(Of Label)(f, label)
                   shown.Text = ""
                   Click(f, "READPROCESS")
                   Assert.InRange(Val(shown.Text), low, high)
               End Sub)
    End Sub

    ''' <summary>Menu item, screen, device and the model constant naming the log (empty: the model the opener selected).</summary>
    Public Shared Function RecordScreens() As IEnumerable(Of Object())
        Dim models As New Dictionary(Of String, String) From {
            {"HTR_PT100_PROBE", "PT100_PROBE_MODEL"}, {"HTR_PT100_PROBE_V", "PT100_PROBEV_MODEL"}, {"STA206P", "STA206P_MODEL"},
            {"VALNOTRA206TC", "VALNOTRA206TC_MODEL"}, {"HTC_PROBE_FRM", "TC_PROBE_MODEL"}, {"VALNOTRA161", "VALNOTRA161_MODEL"},
            {"VALNOTRA161DP", "VALNOTRA161DP_MODEL"}, {"VALNOTRA162", "VALNOTRA162_MODEL"}, {"VALNOTRA162DP", "VALNOTRA162DP_MODEL"}}
        Return FileScreens().Select(Function(r) New Object() {r(0), r(1), r(2), If(models.ContainsKey(CStr(r(1))), models(CStr(r(1))), "")})
    End Function

    ''' <summary>Scan opens the monitor, its record button starts the Logger CSV of the model (titles, then the
    ''' first reading as event 0) and halt stops it.</summary>
    <Theory>
    <MemberData(NameOf(RecordScreens))>
    Public Sub Record_writes_the_readings_to_the_model_log(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal model As String)
        Dim file As String = Nothing
        OnLoop(menu, screen, device,
               Sub(f)
                   file = Logger.LogFilePath(If(model = "", Globals.SELECTED_MODEL, CStr(GetType(Customise).GetField(model).GetValue(Nothing))), Customise.Supplier_Name)
                   IO.File.Delete(file)
                   Click(f, "ToolStripButtonScan")
                   Click(f, "ButtonScreen")
                   Assert.True(Member(Of Timer)(f, "Timerscan").Enabled)
                   Click(f, "ButtonHalt")
                   Assert.False(Member(Of Timer)(f, "Timerscan").Enabled)
               End Sub)
        Dim rows() As String = IO.File.ReadAllLines(file)
        Assert.StartsWith("Date/Time,Event", rows(0))
        Assert.Equal("0", rows(1).Split(","c)(1))
        Assert.NotEqual("", rows(1).Split(","c)(2))
    End Sub

    ''' <summary>Output trim: the output is preset, the output the device then gives is typed in as measured and sent
    ''' as the trim point, and Read Cal shows the point the device now holds. Buttons: preset, sample box, cal, read
    ''' cal, shown point.</summary>
    Public Shared Function TrimScreens() As IEnumerable(Of Object())
        Dim ttx = New String() {"ButtonPreset4_5mA_1", "txtCalSample_1", "ButtonCal4_5mA_1", "cmdReadCal", "TxtCalData_0_5mA_1"}
        Dim din = New String() {"ButtonPreset4_5mA_1", "txtCalSample", "ButtonCal4mA_1", "cmdReadCal", "TxtCalData_4_0mA_1"}
        Dim rh = New String() {"PresetCH1_4mA", "txtCalSampleCH1", "CalCH1_4mA", "cmdReadCal", "TxtCalData_4mA_CH1"}
        Return {New Object() {"TEMPERATUREToolStripMenuItem1", "TTR_HTR", "USBCON:19", ttx},
                New Object() {"TTR200V", "TTR_HTR_V", "USBCON:19:V", New String() {"ButtonPreset0_0V_1", "txtCalSample_1", "ButtonCal0_0V_1", "cmdReadCal", "TxtCalData_0_0V_1"}},
                New Object() {"PT100Probe", "HTR_PT100_PROBE", "USBCON:19", ttx},
                New Object() {"TEMPERATUREToolStripMenuItem", "TTC_HTC", "USBCON:24", ttx},
                New Object() {"VALNOTRA206TH", "VALNOTRA206TH", "USBCON:190", ttx},
                New Object() {"VALNOTRA206CWToolStripMenuItem", "VALNOTRA206CW", "USBCON:230", ttx},
                New Object() {"VALNOTRA206P", "VALNOTRA206P", "USBCON:16", din},
                New Object() {"STA206P", "STA206P", "USBCON:16", din},
                New Object() {"VALNOTRA206TC", "VALNOTRA206TC", "USBCON:26", New String() {"ButtonPreset4_5mA_1", "txtCalSample_1", "ButtonCal4mA_1", "cmdReadCal", "TxtCalData_4_0mA_1"}},
                New Object() {"VALNOTRA203WToolStripMenuItem", "VALNOTRA203W", "USBCON:71", New String() {"ButtonPreset4_5mA_1", "txtCalSample", "ButtonCal4mA_1", "READ_CAL", "TxtCalData_4_0mA_1"}},
                New Object() {"VALNOTRA161", "VALNOTRA161", "USBCON:161", rh},
                New Object() {"VALNOTRA161DP", "VALNOTRA161DP", "USBCON:163", rh},
                New Object() {"VALNOTRA162", "VALNOTRA162", "USBCON:162", rh},
                New Object() {"VALNOTRA162DP", "VALNOTRA162DP", "USBCON:164", rh}}
    End Function

    <Theory>
    <MemberData(NameOf(TrimScreens))>
    Public Sub Output_trim_point_is_kept_by_the_device(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal names() As String)
        OnCalibration(menu, screen, device,
                      Sub(f)
                          Click(f, names(0))
                          Dim measured As String = Format(LoopTests.Measured(device, True), "0.000")
                          Member(Of TextBox)(f, names(1)).Text = measured
                          Click(f, names(2))
                          Click(f, names(3))
                          Assert.Equal(CDbl(measured), CDbl(Member(Of TextBox)(f, names(4)).Text), 3)
                      End Sub)
    End Sub

    ''' <summary>Self-calibration: the device takes the input it measures now as the point, and Read Cal shows it.
    ''' Buttons: the one that prepares the input (or none), the point, read cal, the shown point.</summary>
    Public Shared Function SelfCalScreens() As IEnumerable(Of Object())
        Dim rh = New String() {"", "Cal100R", "cmdReadCal", "txtCal100R"}
        Return {New Object() {"TEMPERATUREToolStripMenuItem1", "TTR_HTR", "USBCON:19", New String() {"ButtonCalResistance", "ButtonCal50R", "cmdReadCal", "textCal50R"}},
                New Object() {"TEMPERATUREToolStripMenuItem", "TTC_HTC", "USBCON:24", New String() {"", "ButtonCal0mV", "cmdReadCal", "txtCal0mV"}},
                New Object() {"VALNOTRA206P", "VALNOTRA206P", "USBCON:16", New String() {"", "ButtonCalmV", "cmdReadCal", "txtCal0_0mV"}},
                New Object() {"VALNOTRA206TC", "VALNOTRA206TC", "USBCON:26", New String() {"", "ButtonCalmV", "cmdReadCal", "txtCal0_0mV"}},
                New Object() {"VALNOTRA203WToolStripMenuItem", "VALNOTRA203W", "USBCON:71", New String() {"", "ButtonCal_0_percent", "ButtonreadCal", "txtCal0_0mV"}},
                New Object() {"VALNOTRA161", "VALNOTRA161", "USBCON:161", rh},
                New Object() {"VALNOTRA162DP", "VALNOTRA162DP", "USBCON:164", rh}}
    End Function

    ''' <summary>The input the device measures now: the signal of a TTx200, the electrical value of a VALNOTRA2XX, the
    ''' PT100 ohms of a humidity probe; with output, the output it gives now (channel 1 of a humidity probe), as a meter
    ''' on it reads.</summary>
    Private Shared Function Measured(ByVal device As String, Optional ByVal output As Boolean = False) As Double
        Dim code As Integer = CInt(device.Split(":"c)(1))
        If {19, 24, 190, 230}.Contains(code) Then
            Dim p As USB_FTDI.PROCESS_BLOCK
            Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_TTx200_PROCESS("USBCON", p))
            Return p.PROCESS_DATA(If(output, 4, 1))
        ElseIf code >= 161 AndAlso code <= 164 Then
            Dim h As Globals.READ_VALNOTRA160_PROCESS
            Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_VALNOTRA160_PROCESS("USBCON", h))
            Return If(output, h.ch1_mA_out, h.PT100_Ohms)
        End If
        Dim d As USB_FTDI.READ_PROCESS
        Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_PROCESS("USBCON", d))
        Return If(output, d.ma_out, d.elec_value)
    End Function

    <Theory>
    <MemberData(NameOf(SelfCalScreens))>
    Public Sub Self_calibration_point_is_the_input_the_device_measures(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal names() As String)
        OnCalibration(menu, screen, device,
                      Sub(f)
                          If names(0) <> "" Then Click(f, names(0))
                          Click(f, names(1))
                          Click(f, names(2))
                          Assert.Equal(Measured(device), Val(Member(Of TextBox)(f, names(3)).Text), 0.5)
                      End Sub)
    End Sub

    ''' <summary>Factory reset puts the defaults in the editor and sends them: the device holds what the editor shows,
    ''' no longer the value written before.</summary>
    <Theory>
    <MemberData(NameOf(ResetScreens))>
    Public Sub Factory_reset_sends_the_defaults_to_the_device(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal control As String, ByVal readsBack As Boolean)
        OnCalibration(menu, screen, device,
                      Sub(f)
                          Dim box As Control = Member(Of Control)(f, control)
                          Dim written As String = Edit(box, 4)
                          Click(f, "ToolStripButtonWrite")
                          Click(f, "ButtonFactoryReset")
                          Assert.NotEqual(written, Shown(box))
                          Assert.Equal(Shown(box), Held(device, control))
                      End Sub)
    End Sub

    ''' <summary>The screens with a factory reset, and the editor control its defaults set.</summary>
    Public Shared Function ResetScreens() As IEnumerable(Of Object())
        Return ConfigScreens().Where(Function(r) Not {"TTR_PRO", "HTR_PRO_V", "HTR_PT100_PROBE_V", "TTC_PRO", "HTC_PROBE_FRM"}.Contains(CStr(r(1)))).
            Select(Function(r) New Object() {r(0), r(1), r(2), If(CStr(r(3)) = "txtTagNumber1", "UpDownOutHigh", r(3)), r(4)})
    End Function

    ''' <summary>A preset holds the output: the live reading shows the preset output until it is released.</summary>
    <Theory>
    <InlineData("TEMPERATUREToolStripMenuItem1", "TTR_HTR", "USBCON:19", "ButtonPreset4_5mA_1", "lblOut1Signal", 4.5)>
    <InlineData("VALNOTRA203WToolStripMenuItem", "VALNOTRA203W", "USBCON:71", "ButtonPreset_12mA", "mAOUT", 12)>
    <InlineData("VALNOTRA161", "VALNOTRA161", "USBCON:161", "PresetCH1_20mA", "CH1_data", 20)>
    <InlineData("VALNOTRA162", "VALNOTRA162", "USBCON:162", "PresetCH2_4mA", "CH2_Data", 4)>
    <InlineData("VALNOTRA162DP", "VALNOTRA162DP", "USBCON:164", "PresetCH2_20mA", "CH2_Data", 20)>
    Public Sub Preset_holds_the_output_the_live_reading_shows(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal preset As String, ByVal label As String, ByVal output As Double)
        OnCalibration(menu, screen, device,
                      Sub(f)
                          Click(f, preset)
                          Click(f, "READPROCESS")
                          Assert.Equal(output, Val(Member(Of Label)(f, label).Text), 3)
                      End Sub)
    End Sub

    ''' <summary>VALNOTRA203W's factory default releases a preset: the output follows the process again (20 on 0 to 100: 7.2 mA).</summary>
    <Fact>
    Public Sub VALNOTRA203W_factory_default_releases_the_preset()
        OnLoop("VALNOTRA203WToolStripMenuItem", "VALNOTRA203W", "USBCON:71",
               Sub(f)
                   Click(f, "ButtonPreset_12mA")
                   Click(f, "ButtonFactoryDefault")
                   Click(f, "READPROCESS")
                   Assert.InRange(Val(Member(Of Label)(f, "mAOUT").Text), 7.0, 7.4)
               End Sub)
    End Sub

    ''' <summary>RH and temperature alignment: the device takes the point the probe is held at, with the difference
    ''' from its reading as the correction, and the screen shows that correction.</summary>
    <Theory>
    <InlineData("VALNOTRA161", "VALNOTRA161", "USBCON:161")>
    <InlineData("VALNOTRA161DP", "VALNOTRA161DP", "USBCON:163")>
    <InlineData("VALNOTRA162", "VALNOTRA162", "USBCON:162")>
    <InlineData("VALNOTRA162DP", "VALNOTRA162DP", "USBCON:164")>
    Public Sub Alignment_point_and_correction_are_kept_by_the_device(ByVal menu As String, ByVal screen As String, ByVal device As String)
        StartTests.Reply = DialogResult.Yes
        OnLoop(menu, screen, device,
               Sub(f)
                   Member(Of ComboBox)(f, "TEMPAlignmentselect").SelectedIndex = 1
                   Assert.True(StartTests.Pump(Function() Member(Of Button)(f, "SetTempUserHigh").Visible))
                   Member(Of NumericUpDown)(f, "TempHighpoint").Value = 40
                   Click(f, "SetTempUserHigh")
                   Dim a As Globals.VALNOTRA160_ALIGNMENT_DATA
                   Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_VALNOTRA160_ALIGNMENT("USBCON", a))
                   Assert.Equal(40D, a.temperature_alignment_2_point)
                   Assert.Equal(Format(a.temperature_alignment_2_correction, "0.0"), Format(Val(Member(Of Label)(f, "TempAlignCalHigh").Text), "0.0"))
               End Sub)
    End Sub

    ''' <summary>Choosing a sensor type loads its lin table, and Write sends the table's name and process range to the device.</summary>
    <Theory>
    <InlineData("TEMPERATUREToolStripMenuItem1", "TTR_HTR", "USBCON:19", "ChangeSensor", "cboRTD", 3, "Master_Lin/NI100_C.xml")>
    <InlineData("TEMPERATUREToolStripMenuItem", "TTC_HTC", "USBCON:24", "", "cboTC", 1, "Master_Lin/Type_J_C.xml")>
    Public Sub Sensor_type_sends_its_lin_table(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal prepare As String, ByVal combo As String, ByVal index As Integer, ByVal table As String)
        Dim lin = XDocument.Load(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SysaRex/USB Speed Link Data/USB_Link/Lin", table))
        Dim c As USB_FTDI.CONFIG_BLOCK
        OnLoop(menu, screen, device,
               Sub(f)
                   If prepare <> "" Then Click(f, prepare)
                   Dim list = Member(Of ComboBox)(f, combo)
                   list.SelectedIndex = If(index = 0, 1, 0)
                   list.SelectedIndex = index
                   Click(f, "ToolStripButtonWrite")
                   Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_TTx200_CONFIG("USBCON", c))
               End Sub)
        Assert.StartsWith(lin.Descendants("DESCRIPTION").First().Element("NAME").Value, c.title)
        Assert.Equal(Val(lin.Descendants("PROCESS").First().Element("LOW_LIMIT").Value), CDbl(c.config_input_float(2)), 2)
        Assert.Equal(Val(lin.Descendants("PROCESS").First().Element("HIGH_LIMIT").Value), CDbl(c.config_input_float(3)), 2)
    End Sub

    ''' <summary>Each screen checks the model code: with another model on the cable it writes nothing and says so.</summary>
    <Theory>
    <InlineData("TEMPERATUREToolStripMenuItem1", "TTR_HTR", "USBCON:24", "ToolStripButtonWrite", "Incorrect model connected, Write abandoned")>
    <InlineData("VALNOTRA206TH", "VALNOTRA206TH", "USBCON:19", "ToolStripButtonWrite", "Incorrect model connected, Write abandoned")>
    <InlineData("VALNOTRA206P", "VALNOTRA206P", "USBCON:26", "ToolStripButtonWrite", "Wrong device connected")>
    <InlineData("VALNOTRA206TC", "VALNOTRA206TC", "USBCON:16", "ToolStripButtonRead", "Wrong device connected")>
    <InlineData("VALNOTRA161", "VALNOTRA161", "USBCON:162", "ToolStripButtonRead", "Wrong device connected")>
    Public Sub Another_model_on_the_cable_is_refused(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal button As String, ByVal message As String)
        OnLoop(menu, screen, device,
               Sub(f)
                   Click(f, button)
                   Assert.Contains(StartTests.Closed, Function(c) c.EndsWith("|" & message))
               End Sub)
    End Sub

    ''' <summary>Quick Connect with the loop cable attached opens QuickSelect, and each model there opens its screen,
    ''' which finds the cable (TTR200 Temperature Mode is WelcomeTests').</summary>
    <Theory>
    <InlineData("TTR200_MODEL", " Process Mode", "TTR_PRO", "USBCON:19")>
    <InlineData("HTR200_MODEL", " Temperature Mode", "TTR_HTR", "USBCON:19")>
    <InlineData("HTR200_MODEL", " Process Mode", "TTR_PRO", "USBCON:19")>
    <InlineData("HTR200V_MODEL", " Temperature Mode", "TTR_HTR_V", "USBCON:19:V")>
    <InlineData("HTR200V_MODEL", " Process Mode", "HTR_PRO_V", "USBCON:19:V")>
    <InlineData("TTC200_MODEL", " Temperature Mode", "TTC_HTC", "USBCON:24")>
    <InlineData("TTC200_MODEL", " Process Mode", "TTC_PRO", "USBCON:24")>
    <InlineData("VALNOTRA106P_MODEL", "", "VALNOTRA206P", "USBCON:16")>
    <InlineData("VALNOTRA206P_MODEL", "", "VALNOTRA206P", "USBCON:16")>
    <InlineData("VALNOTRA206TC_MODEL", "", "VALNOTRA206TC", "USBCON:26")>
    <InlineData("VALNOTRA206TH_MODEL", "", "VALNOTRA206TH", "USBCON:190")>
    <InlineData("STA206P_MODEL", "", "STA206P", "USBCON:16")>
    <InlineData("VALNOTRA161_MODEL", "", "VALNOTRA161", "USBCON:161")>
    <InlineData("VALNOTRA161DP_MODEL", "", "VALNOTRA161DP", "USBCON:163")>
    <InlineData("VALNOTRA162_MODEL", "", "VALNOTRA162", "USBCON:162")>
    <InlineData("VALNOTRA162DP_MODEL", "", "VALNOTRA162DP", "USBCON:164")>
    Public Sub QuickSelect_opens_the_screen_of_the_model_on_the_cable(ByVal model As String, ByVal suffix As String, ByVal screen As String, ByVal device As String)
        Dim entry As String = CStr(GetType(Customise).GetField(model).GetValue(Nothing)) & suffix
        Dim onScreen = GetType(StartTests).GetMethod("OnScreen").MakeGenericMethod(GetType(Welcome).Assembly.GetType("SysaRex." & screen))
        Dim found As Action(Of Form) = Sub(f)
                                           Assert.True(StartTests.Pump(Function() Member(Of ToolStripButton)(f, "ToolStripButtonRead").Enabled), "loop cable not found")
                                           Assert.Equal("USBCON", Globals.dserial)
                                       End Sub
        SimDevice.Attach(device)
        Try
            StartTests.Start()
            SysaRex.My.MyProject.Forms.Welcome.Enabled = True
            StartTests.OnScreen(Of QuickSelect)(Sub() SysaRex.My.MyProject.Forms.Welcome.QuickSelect.PerformClick(),
                Sub(q)
                    q.TreeView1.SelectedNode = q.TreeView1.Nodes.Cast(Of TreeNode)().SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)()).First(Function(n) n.Text = entry)
                    Try
                        onScreen.Invoke(Nothing, {New Action(Sub() q.ButtonOpenForm.PerformClick()), found})
                    Catch ex As Reflection.TargetInvocationException
                        Throw ex.InnerException
                    End Try
                End Sub)
        Finally
            SimDevice.Attach(Nothing)
        End Try
    End Sub

    ''' <summary>Editor rules of the temperature head: the damping goes to the device in quarter seconds, and an output
    ''' range entered in °F goes to it in °C.</summary>
    <Fact>
    Public Sub Damping_and_a_Fahrenheit_range_reach_the_device_in_its_units()
        Dim c As USB_FTDI.CONFIG_BLOCK
        OnLoop("TEMPERATUREToolStripMenuItem1", "TTR_HTR", "USBCON:19",
               Sub(f)
                   Member(Of NumericUpDown)(f, "filter").Value = 2.5D
                   Member(Of NumericUpDown)(f, "updownhigh_degF").Value = 212
                   Click(f, "ToolStripButtonWrite")
                   Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_TTx200_CONFIG("USBCON", c))
               End Sub)
        Assert.Equal(10, c.config_output_int(2))
        Assert.Equal(100, CDbl(c.config_output_floats(1)), 1)
    End Sub

    ''' <summary>Editor rule of the VALNOTRA2XX heads: choosing °F sets the range limits in °F and sends the units.</summary>
    <Fact>
    Public Sub Fahrenheit_units_set_the_range_and_reach_the_device()
        Dim d As USB_FTDI.CONFIG_DATA
        OnLoop("VALNOTRA206P", "VALNOTRA206P", "USBCON:16",
               Sub(f)
                   Member(Of ComboBox)(f, "cboUnitsEdit").SelectedIndex = 1
                   Assert.Equal(1562D, Member(Of NumericUpDown)(f, "HighRange").Maximum)
                   Click(f, "ToolStripButtonWrite")
                   Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_VALNOTRA2XX_CONFIG("USBCON", d))
               End Sub)
        Assert.Equal(1, CInt(d.units))
        Assert.Equal(1562, CDbl(d.high_range), 1)
    End Sub

    ''' <summary>Help opens the user guide PDF the screen names (none is installed and no viewer is there, so the
    ''' attempt fails), or shows where the guide is to be found.</summary>
    <Theory>
    <InlineData("TEMPERATUREToolStripMenuItem1", "TTR_HTR", "USBCON:19", "UserGuideToolStripMenuItem", "pdf")>
    <InlineData("TTR200V", "TTR_HTR_V", "USBCON:19:V", "UserGuideToolStripMenuItem", "pdf")>
    <InlineData("TEMPERATUREToolStripMenuItem", "TTC_HTC", "USBCON:24", "UserGuideToolStripMenuItem", "pdf")>
    <InlineData("PROCESSToolStripMenuItem1", "TTR_PRO", "USBCON:19", "UserGuideToolStripMenuItem", "pdf")>
    <InlineData("PROCESSToolStripMenuItem3", "HTR_PRO_V", "USBCON:19:V", "UserGuideToolStripMenuItem", "pdf")>
    <InlineData("VALNOTRA206TH", "VALNOTRA206TH", "USBCON:190", "UserGuideToolStripMenuItem", "pdf")>
    <InlineData("VALNOTRA206CWToolStripMenuItem", "VALNOTRA206CW", "USBCON:230", "UserGuideToolStripMenuItem", "pdf")>
    <InlineData("PT100Probe", "HTR_PT100_PROBE", "USBCON:19", "ToolStripButtonHelp", "For additional help")>
    <InlineData("PT100ProbeVolts", "HTR_PT100_PROBE_V", "USBCON:19:V", "ToolStripButtonHelp", "For additional help")>
    <InlineData("ThermocoupleProbe", "HTC_PROBE_FRM", "USBCON:26", "Help", "For additional help")>
    <InlineData("STA206P", "STA206P", "USBCON:16", "Help", "For additional help")>
    <InlineData("VALNOTRA206P", "VALNOTRA206P", "USBCON:16", "Help", "For additional help")>
    <InlineData("VALNOTRA206TC", "VALNOTRA206TC", "USBCON:26", "Help", "For additional help")>
    <InlineData("VALNOTRA161", "VALNOTRA161", "USBCON:161", "Help", "For additional help")>
    <InlineData("VALNOTRA161DP", "VALNOTRA161DP", "USBCON:163", "Help", "For additional help")>
    <InlineData("VALNOTRA162", "VALNOTRA162", "USBCON:162", "Help", "For additional help")>
    <InlineData("VALNOTRA162DP", "VALNOTRA162DP", "USBCON:164", "Help", "For additional help")>
    Public Sub Help_opens_the_guide_the_screen_names(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal help As String, ByVal guide As String)
        OnLoop(menu, screen, device,
               Sub(f)
                   Dim failure As Exception = Record.Exception(Sub() Click(f, help))
                   If guide = "pdf" Then Assert.IsType(Of ComponentModel.Win32Exception)(failure) Else Assert.Contains(StartTests.Closed, Function(c) c.Contains(guide))
               End Sub)
    End Sub

    ''' <summary>The screens with a calibration panel, and the panel's name.</summary>
    Public Shared Function CalibrationScreens() As IEnumerable(Of Object())
        Return {New Object() {"TEMPERATUREToolStripMenuItem1", "TTR_HTR", "USBCON:19", "PanelCal"},
                New Object() {"TTR200V", "TTR_HTR_V", "USBCON:19:V", "PanelCal"},
                New Object() {"TEMPERATUREToolStripMenuItem", "TTC_HTC", "USBCON:24", "PanelCal"},
                New Object() {"PT100Probe", "HTR_PT100_PROBE", "USBCON:19", "PanelCal"},
                New Object() {"VALNOTRA206TH", "VALNOTRA206TH", "USBCON:190", "PanelCal"},
                New Object() {"VALNOTRA206CWToolStripMenuItem", "VALNOTRA206CW", "USBCON:230", "PanelCal"},
                New Object() {"STA206P", "STA206P", "USBCON:16", "Panelcal"},
                New Object() {"VALNOTRA206P", "VALNOTRA206P", "USBCON:16", "Panelcal"},
                New Object() {"VALNOTRA206TC", "VALNOTRA206TC", "USBCON:26", "PanelCal"},
                New Object() {"VALNOTRA161", "VALNOTRA161", "USBCON:161", "PanelCal"},
                New Object() {"VALNOTRA161DP", "VALNOTRA161DP", "USBCON:163", "PanelCal"},
                New Object() {"VALNOTRA162", "VALNOTRA162", "USBCON:162", "PanelCal"},
                New Object() {"VALNOTRA162DP", "VALNOTRA162DP", "USBCON:164", "PanelCal"}}
    End Function

    ''' <summary>Behind the calibration gate the CAL button opens the calibration panel (VALNOTRA206CW shows it
    ''' ungated) and Exit Calibration closes it.</summary>
    <Theory>
    <MemberData(NameOf(CalibrationScreens))>
    Public Sub Exit_calibration_closes_the_calibration_panel(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal panel As String)
        OnCalibration(menu, screen, device,
                      Sub(f)
                          Assert.True(Member(Of Panel)(f, panel).Visible)
                          Click(f, "ExitCal")
                          Assert.False(Member(Of Panel)(f, panel).Visible)
                      End Sub)
    End Sub

    ''' <summary>Without the calibration gate the CAL button is hidden.</summary>
    <Theory>
    <MemberData(NameOf(CalibrationScreens))>
    Public Sub Calibration_stays_behind_its_gate(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal panel As String)
        If screen = "VALNOTRA206CW" Then Return
        OnLoop(menu, screen, device, Sub(f) Assert.False(Member(Of ToolStripButton)(f, "Calibration").Visible))
    End Sub

    ''' <summary>M recalls the quick slot and the screen goes on watching the cable (its poll timer runs again).</summary>
    <Theory>
    <InlineData("TEMPERATUREToolStripMenuItem1", "TTR_HTR", "USBCON:19")>
    <InlineData("TTR200V", "TTR_HTR_V", "USBCON:19:V")>
    <InlineData("PROCESSToolStripMenuItem1", "TTR_PRO", "USBCON:19")>
    <InlineData("PROCESSToolStripMenuItem3", "HTR_PRO_V", "USBCON:19:V")>
    Public Sub Quick_memory_recall_keeps_watching_the_cable(ByVal menu As String, ByVal screen As String, ByVal device As String)
        OnLoop(menu, screen, device,
               Sub(f)
                   Click(f, "ToolStripButton1WorkingSave")
                   Click(f, "ToolStripButton1WorkingLoad")
                   Assert.True(Member(Of System.Windows.Forms.Timer)(f, "Timer1").Enabled)
               End Sub)
    End Sub

    ''' <summary>Read fills the editor from the device and the screen goes on watching the cable.</summary>
    <Theory>
    <InlineData("VALNOTRA162", "VALNOTRA162", "USBCON:162")>
    Public Sub Read_keeps_watching_the_cable(ByVal menu As String, ByVal screen As String, ByVal device As String)
        OnLoop(menu, screen, device,
               Sub(f)
                   Click(f, "ToolStripButtonRead")
                   Assert.True(Member(Of System.Windows.Forms.Timer)(f, "Timer1").Enabled)
               End Sub)
    End Sub

    ''' <summary>Read Cal during a recording shows the calibration and the recording goes on scanning.</summary>
    <Theory>
    <InlineData("VALNOTRA161", "VALNOTRA161", "USBCON:161")>
    <InlineData("VALNOTRA161DP", "VALNOTRA161DP", "USBCON:163")>
    <InlineData("VALNOTRA162", "VALNOTRA162", "USBCON:162")>
    <InlineData("VALNOTRA162DP", "VALNOTRA162DP", "USBCON:164")>
    Public Sub Read_cal_keeps_the_recording_scanning(ByVal menu As String, ByVal screen As String, ByVal device As String)
        OnCalibration(menu, screen, device,
                      Sub(f)
                          Click(f, "ToolStripButtonScan")
                          Click(f, "ButtonScreen")
                          Click(f, "cmdReadCal")
                          Assert.NotEqual("", Member(Of TextBox)(f, "TxtCalData_4mA_CH1").Text)
                          Assert.True(Member(Of Timer)(f, "Timerscan").Enabled)
                          Click(f, "ButtonHalt")
                      End Sub)
    End Sub

    ''' <summary>Another channel 1 output keeps the channel 2 span the user set.</summary>
    <Theory>
    <InlineData("VALNOTRA162", "VALNOTRA162", "USBCON:162")>
    <InlineData("VALNOTRA162DP", "VALNOTRA162DP", "USBCON:164")>
    Public Sub Channel_1_output_keeps_the_channel_2_span(ByVal menu As String, ByVal screen As String, ByVal device As String)
        OnLoop(menu, screen, device,
               Sub(f)
                   Dim low = Member(Of NumericUpDown)(f, "Ch2Low"), high = Member(Of NumericUpDown)(f, "Ch2High")
                   low.Value = low.Minimum + 5 : high.Value = high.Maximum - 5
                   Dim ch1 = Member(Of ComboBox)(f, "Ch1Select")
                   ch1.SelectedIndex = If(ch1.SelectedIndex = 1, 2, 1)
                   Assert.Equal(low.Minimum + 5, low.Value)
                   Assert.Equal(high.Maximum - 5, high.Value)
               End Sub)
    End Sub

    ''' <summary>In process mode the lower process limit sent to the device lies below the lowest process value of the
    ''' table (10% of the span below it), as the upper one lies above the highest.</summary>
    <Theory>
    <InlineData("PROCESSToolStripMenuItem1", "TTR_PRO", "USBCON:19")>
    <InlineData("PROCESSToolStripMenuItem3", "HTR_PRO_V", "USBCON:19:V")>
    <InlineData("PROCESSToolStripMenuItem", "TTC_PRO", "USBCON:24")>
    Public Sub Process_limits_lie_outside_the_table(ByVal menu As String, ByVal screen As String, ByVal device As String)
        Dim c As USB_FTDI.CONFIG_BLOCK
        OnLoop(menu, screen, device,
               Sub(f)
                   Click(f, "ToolStripButtonWrite")
                   Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_TTx200_CONFIG("USBCON", c))
               End Sub)
        Dim values = Enumerable.Range(0, c.config_input_byte(2)).Select(Function(k) CDbl(c.fp(2 * k + 1))).ToList()
        Assert.True(CDbl(c.config_input_float(2)) < values.Min(), "low limit " & c.config_input_float(2))
        Assert.True(CDbl(c.config_input_float(3)) > values.Max(), "high limit " & c.config_input_float(3))
    End Sub

    ''' <summary>The output span boxes keep the low end below the high end: each one, as it takes the focus, is
    ''' bounded by the other.</summary>
    <Theory>
    <InlineData("TTR200V", "TTR_HTR_V", "USBCON:19:V")>
    <InlineData("PROCESSToolStripMenuItem3", "HTR_PRO_V", "USBCON:19:V")>
    <InlineData("PT100ProbeVolts", "HTR_PT100_PROBE_V", "USBCON:19:V")>
    Public Sub Output_span_low_stays_below_high(ByVal menu As String, ByVal screen As String, ByVal device As String)
        OnLoop(menu, screen, device,
               Sub(f)
                   Dim low = Member(Of NumericUpDown)(f, "upDownOut1Low"), high = Member(Of NumericUpDown)(f, "UpDownOut1High")
                   low.Focus()
                   Assert.True(StartTests.Pump(Function() low.Focused))
                   Assert.Equal(high.Value - 1, low.Maximum)
                   high.Focus()
                   Assert.True(StartTests.Pump(Function() high.Focused))
                   Assert.Equal(low.Value + 1, high.Minimum)
               End Sub)
    End Sub

End Class
