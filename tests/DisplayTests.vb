' The field displays' jobs from Welcome, against the simulated smart display of each screen's Quick Connect name.
Partial Public Class DisplayTests

    Private Const MANIFEST As Integer = 50188
    Private Const SET_POINT_A As Integer = 53484 + 16
    Private Const CAL_BLOCK As Integer = &H1980

    ''' <summary>A screen, its device and the names its controls go by.</summary>
    Private Class Display
        Public Device, Menu, SetPoint, Reading, Tag, Contact, MinMax, ClearLog, Sync As String
        ''' <summary>The process value the reading label shows (simulated values wave around 10 (i + 1)).</summary>
        Public ReadingIndex As Integer
    End Class

    Private Shared ReadOnly Displays As New Dictionary(Of String, Display) From {
        {"DM650HM", New Display With {.Device = "RH_TEMP_IND1", .SetPoint = "SetPoint_A", .Reading = "RH_reading", .Tag = "ReadTag", .Contact = "ReadWebAddress", .ClearLog = "ClearLogData", .Sync = "SyncClock"}},
        {"DM650LP", New Display With {.Device = "mA_IND1", .SetPoint = "SetPoint", .Reading = "ElectricalSignal", .Tag = "Tag_No", .Contact = "Contact", .MinMax = "ReadSetup", .ClearLog = "ClearLogData", .Sync = "SyncClock"}},
        {"DM650PM", New Display With {.Device = "PRESS_IND1", .SetPoint = "SetPoint", .Reading = "PressureCount", .Tag = "Tag_No", .Contact = "Contact", .MinMax = "ReadSetup", .ClearLog = "ClearLogData", .Sync = "SyncClock"}},
        {"DM650RT", New Display With {.Device = "RT_IND1", .SetPoint = "SetPoint", .Reading = "mA_Signal", .Tag = "Tag_No", .Contact = "Contact", .MinMax = "ReadSetup", .ClearLog = "ClearLogData", .Sync = "SyncClock"}},
        {"DM650TM", New Display With {.Device = "TEMP_IND2", .SetPoint = "SetPoint_A", .Reading = "Temperature", .ReadingIndex = 1, .Tag = "Tag_No", .Contact = "Contact", .MinMax = "ReadSetup", .ClearLog = "butClearLogData", .Sync = "butSyncClock"}},
        {"DM650VI", New Display With {.Device = "VA_IND1", .SetPoint = "SetPoint", .Reading = "RawSignal", .Tag = "Tag_No", .Contact = "Contact", .MinMax = "ReadSetup", .ClearLog = "ClearLogData", .Sync = "SyncClock"}},
        {"DM670PM", New Display With {.Device = "PRESS_IND2", .SetPoint = "SetPoint_A", .Reading = "PressureCount", .Tag = "Tag_No", .Contact = "Contact", .MinMax = "ReadSetup", .ClearLog = "ClearLogData", .Sync = "SyncClock"}},
        {"DM670TM", New Display With {.Device = "TEMP_IND1", .SetPoint = "SetPoint_A", .Reading = "Temperature", .ReadingIndex = 1, .Tag = "Tag_No", .Contact = "Contact", .MinMax = "ReadSetup", .ClearLog = "ClearLogData", .Sync = "SyncClock"}},
        {"VALNOTRA710", New Display With {.Device = "VALNOTRA710", .Menu = "VALNOTRA710_1", .SetPoint = "HighRange", .Reading = "ProcessData", .ReadingIndex = 2}}}

    ''' <summary>The smart displays (VALNOTRA710, a loop display, shares only the editor's jobs).</summary>
    Public Shared Function Screens() As IEnumerable(Of Object())
        Return Displays.Where(Function(d) d.Value.Tag IsNot Nothing).Select(Function(d) New Object() {d.Key})
    End Function

    Public Shared Function Editors() As IEnumerable(Of Object())
        Return Displays.Keys.Select(Function(k) New Object() {k})
    End Function

    ''' <summary>The screens that show the min/max panel (DM650HM's stays hidden).</summary>
    Public Shared Function MinMaxScreens() As IEnumerable(Of Object())
        Return Displays.Where(Function(d) d.Value.MinMax IsNot Nothing).Select(Function(d) New Object() {d.Key})
    End Function

    ''' <summary>Units of the displays not attached before (SimDevice keeps each unit's memory).</summary>
    Private Shared newUnits As Integer

    ''' <summary>From the start, opens screen from its Welcome menu item with its device attached (a unit never
    ''' attached before where fresh), waits until the screen has found the device, then runs act on it.</summary>
    Private Shared Sub OnDisplay(ByVal screen As String, ByVal act As Action(Of Form), Optional ByVal alert As Boolean = True, Optional ByVal fresh As Boolean = False)
        Dim t As Type = GetType(Welcome).Assembly.GetType("SysaRex." & screen), device As String = Displays(screen).Device
        If fresh Then newUnits += 1 : device &= ":" & newUnits
        GetType(DisplayTests).GetMethod(NameOf(Run), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).MakeGenericMethod(t).Invoke(Nothing, {If(Displays(screen).Menu, screen), device, act, alert})
    End Sub

    Private Shared Sub Run(Of T As Form)(ByVal menu As String, ByVal device As String, ByVal act As Action(Of Form), ByVal alert As Boolean)
        SimDevice.Attach(device)
        ' On connecting, DM650PM/DM670PM ask to take the transducer's range (OK); the others ask to read the device (No).
        StartTests.Reply = If(device.StartsWith("PRESS"), DialogResult.OK, DialogResult.No)
        ' The ground-loop warnings of DM650LP and DM670TM are shown only where a test asks (alert False: not yet dismissed).
        SysaRex.My.MySettings.Default.DM650LPAlert = alert
        SysaRex.My.MySettings.Default.DM670TMAlert = alert
        Dim shown As Form = Nothing
        Try
            StartTests.OnScreen(Of T)(Sub() Item(SysaRex.My.MyProject.Forms.Welcome, menu).PerformClick(),
                                     Sub(s)
                                         shown = s
                                         Assert.True(StartTests.Pump(Function() Item(s, "ToolStripButtonWrite").Enabled), "device not found")
                                         act(s)
                                     End Sub)
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        Finally
            SimDevice.Attach(Nothing)
            ' The hidden screen goes with its timers: act may have run inside its own connect prompt, whose
            ' handler starts polling again after the screen was closed (the next opening makes a new screen).
            If shown IsNot Nothing Then shown.Dispose()
        End Try
    End Sub

    ''' <summary>As OnDisplay, behind the calibration gate (the flag Settings > Reserved Functions sets) with the
    ''' calibration panel open.</summary>
    Private Shared Sub OnCalibration(ByVal screen As String, ByVal act As Action(Of Form), Optional ByVal fresh As Boolean = False)
        Customise.CALIBRATION_ON = True
        Try
            OnDisplay(screen, Sub(s)
                                  Click(s, "Calibration")
                                  Assert.True(Item(s, "PanelCal").Visible)
                                  act(s)
                              End Sub, fresh:=fresh)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    ''' <summary>A control or tool strip item of the form, by its field name.</summary>
    Private Shared Function Item(ByVal owner As Object, ByVal name As String) As Object
        Return owner.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(owner)
    End Function

    ''' <summary>Clicks a button or tool strip item, on its tab as a user would.</summary>
    Private Shared Sub Click(ByVal owner As Object, ByVal name As String)
        Dim target As Object = Item(owner, name), c As Control = TryCast(target, Control)
        Do While c IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        Loop
        target.PerformClick()
    End Sub

    Private Shared Function DeviceFloat(ByVal address As Integer) As Single
        Return BitConverter.ToSingle(SimDevice.Memory, address)
    End Function

    Private Shared Sub SetDeviceFloat(ByVal address As Integer, ByVal value As Single)
        BitConverter.GetBytes(value).CopyTo(SimDevice.Memory, address)
    End Sub

    ''' <summary>Write sends the editor to the display (a smart display's relay A set point at config float 4); Read
    ''' brings it back.</summary>
    <Theory>
    <MemberData(NameOf(Editors))>
    Public Sub Write_and_read_the_configuration(ByVal screen As String)
        Dim setPoint As String = Displays(screen).SetPoint
        OnDisplay(screen, Sub(s)
                              SetDeviceFloat(SET_POINT_A, 0)
                              Item(s, setPoint).Value = 12.5D
                              Click(s, "ToolStripButtonWrite")
                              If screen <> "VALNOTRA710" Then Assert.Equal(12.5F, DeviceFloat(SET_POINT_A))
                              Item(s, setPoint).Value = 3D
                              Click(s, "ToolStripButtonRead")
                              Assert.Equal(12.5D, CDec(Item(s, setPoint).Value))
                          End Sub)
    End Sub

    ''' <summary>File save writes the editor through Welcome's save dialog (its text without NULs); file load brings
    ''' it back into the editor.</summary>
    <Theory>
    <MemberData(NameOf(Editors))>
    Public Sub Save_and_load_a_configuration_file(ByVal screen As String)
        Dim setPoint As String = Displays(screen).SetPoint, file As String = "/tmp/sysarex_display_" & screen & ".xml"
        IO.File.Delete(file)
        OnDisplay(screen, Sub(s)
                              Item(s, setPoint).Value = 7.5D
                              StartTests.FileAnswer = file
                              Click(s, "ToolStripButtonFileSave")
                              Assert.DoesNotContain("&#x0;", IO.File.ReadAllText(file))
                              Item(s, setPoint).Value = 2D
                              StartTests.FileAnswer = file
                              Click(s, "ToolStripButtonFileLoad")
                              Assert.Equal(7.5D, CDec(Item(s, setPoint).Value))
                          End Sub)
    End Sub

    ''' <summary>A new display reads its factory configuration (relay A's set point) without errors; an edit goes to
    ''' it with Write.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub A_new_display_is_read_and_written(ByVal screen As String)
        Dim setPoint As String = Displays(screen).SetPoint
        OnDisplay(screen, Sub(s)
                              StartTests.Closed.Clear()
                              Item(s, setPoint).Value = Item(s, setPoint).Minimum
                              Click(s, "ToolStripButtonRead")
                              Assert.Equal(DeviceFloat(SET_POINT_A), CSng(Item(s, setPoint).Value))
                              Item(s, setPoint).Value += 1D
                              Click(s, "ToolStripButtonWrite")
                              Assert.Equal(CSng(Item(s, setPoint).Value), DeviceFloat(SET_POINT_A))
                              Assert.DoesNotContain(StartTests.Closed, Function(c) c.ToLower().Contains("error"))
                          End Sub, fresh:=True)
    End Sub

    ''' <summary>M+ keeps the editor in the model's quick slot; M recalls it.</summary>
    <Theory>
    <MemberData(NameOf(Editors))>
    Public Sub Quick_memory_keeps_and_recalls_the_editor(ByVal screen As String)
        Dim setPoint As String = Displays(screen).SetPoint
        OnDisplay(screen, Sub(s)
                              Item(s, setPoint).Value = 6.5D
                              Click(s, "ToolStripButton1WorkingSave")
                              Item(s, setPoint).Value = 1D
                              Click(s, "ToolStripButton1WorkingLoad")
                              Assert.Equal(6.5D, CDec(Item(s, setPoint).Value))
                          End Sub)
    End Sub

    ''' <summary>Read process shows the display's live values.</summary>
    <Theory>
    <MemberData(NameOf(Editors))>
    Public Sub Live_readings_show_the_process_values(ByVal screen As String)
        Dim d As Display = Displays(screen)
        OnDisplay(screen, Sub(s)
                              Item(s, d.Reading).Text = ""
                              Click(s, "READPROCESS")
                              Assert.InRange(Val(Item(s, d.Reading).Text.Split(" "c)(0)), 10 * (d.ReadingIndex + 1) - 1.5, 10 * (d.ReadingIndex + 1) + 1.5)
                          End Sub)
    End Sub

    ''' <summary>Tag and contact, and the four-digit passkey, are written to the display's manifest and read back.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Tag_contact_and_passkey_go_to_the_display(ByVal screen As String)
        Dim d As Display = Displays(screen)
        OnDisplay(screen, Sub(s)
                              Item(s, d.Tag).Text = "TAG-" & screen
                              Item(s, d.Contact).Text = "site 7"
                              Click(s, "SetTagContactButton")
                              Assert.StartsWith("TAG-" & screen, Text.Encoding.ASCII.GetString(SimDevice.Memory, MANIFEST + 2, 24))
                              Item(s, d.Tag).Text = ""
                              Click(s, "ReadTagButton")
                              Assert.Equal("TAG-" & screen, Item(s, d.Tag).Text.Trim())
                              Assert.Equal("site 7", Item(s, d.Contact).Text.Trim())
                              For i As Integer = 1 To 4
                                  Item(s, "NumericUpDownPassword" & i).Value = i + 2
                              Next
                              Click(s, "SetPassKeyButton")
                              Assert.Equal(13456, BitConverter.ToInt16(SimDevice.Memory, MANIFEST))
                              Item(s, "NumericUpDownPassword1").Value = 0
                              Click(s, "ReadID")
                              Assert.Equal(3D, CDec(Item(s, "NumericUpDownPassword1").Value))
                          End Sub)
    End Sub

    ''' <summary>Sync sets the display's clock to the PC's; the clock read shows it.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Clock_sync_sets_the_display_clock(ByVal screen As String)
        Dim d As Display = Displays(screen)
        OnDisplay(screen, Sub(s)
                              SimDevice.DisplayClock = New DateTime(2001, 2, 3, 4, 5, 6)
                              Click(s, d.Sync)
                              Assert.InRange((SimDevice.DisplayClock - DateTime.Now).TotalSeconds, -3, 3)
                              Click(s, "READPROCESS")
                              Assert.Equal(SimDevice.DisplayClock.ToString("dd/MM/"), Item(s, "ReadDate").Text.Substring(0, 6))
                          End Sub)
    End Sub

    ''' <summary>Clear max/min restarts the display's min/max at the present value; the min/max read shows them.</summary>
    <Theory>
    <MemberData(NameOf(MinMaxScreens))>
    Public Sub Max_min_are_cleared_and_read(ByVal screen As String)
        Dim d As Display = Displays(screen)
        OnDisplay(screen, Sub(s)
                              StartTests.Reply = DialogResult.Yes
                              SimDevice.DisplayClock = DateTime.Today.AddHours(10).AddMinutes(20).AddSeconds(5)
                              Item(s, "LabelMinDeviceReading").Text = ""
                              Click(s, "clrMaxMin")
                              Click(s, d.MinMax)
                              Assert.Contains("10:20", Item(s, "LabelMinDeviceReading").Text)
                              Assert.NotEqual("", Item(s, "LabelMaximumDeviceReading").Text)
                          End Sub)
    End Sub

    ''' <summary>Clear log starts a new log on the display: its log count goes back to 0.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Clear_log_starts_a_new_log(ByVal screen As String)
        Dim d As Display = Displays(screen)
        OnDisplay(screen, Sub(s)
                              BitConverter.GetBytes(CShort(1)).CopyTo(SimDevice.Memory, MANIFEST + 52)
                              StartTests.Pump(Function() False, 1500)
                              Assert.Equal(FT_ERRORS.FT_OK, Smart_Display_comms.Command_READ_DM600_LOG_MANIFEST(d.Device, 1))
                              Assert.True(Smart_Display_comms.smart_display_tag_manifest.no_logs > 0)
                              Click(s, d.ClearLog)
                              Smart_Display_comms.Command_READ_DM600_LOG_MANIFEST(d.Device, 1)
                              Assert.Equal(0, Smart_Display_comms.smart_display_tag_manifest.no_logs)
                          End Sub)
    End Sub

    ''' <summary>Help answers with the suppliers' message; Home closes the screen. (Calibration stays hidden.)</summary>
    <Theory>
    <MemberData(NameOf(Editors))>
    Public Sub Help_and_home(ByVal screen As String)
        OnDisplay(screen, Sub(s)
                              Assert.False(Item(s, "Calibration").Visible)
                              Click(s, "Help")
                              Assert.Contains(StartTests.Closed, Function(c) c.Contains("suppliers web site"))
                              Click(s, "ToolStripButton1")
                              Assert.False(s.Visible)
                          End Sub)
    End Sub

    Public Shared ReadOnly CalPoints As New TheoryData(Of String, String, Integer) From {
        {"DM650LP", "ButtonCal4mA", 6}, {"DM650RT", "ButtonCal_0mA", 0}, {"DM650TM", "ButtonCal249R", 0},
        {"DM650VI", "ButtonCal_0mA", 0}, {"DM670TM", "ButtonCal0mV", 2}}

    ''' <summary>A self-calibration point: the display keeps its reading at that point in its calibration block.</summary>
    <Theory>
    <MemberData(NameOf(CalPoints))>
    Public Sub Self_calibration_point_is_taken_by_the_display(ByVal screen As String, ByVal button As String, ByVal point As Integer)
        OnCalibration(screen, Sub(s)
                                  SetDeviceFloat(CAL_BLOCK + 4 * point, 0)
                                  Click(s, button)
                                  Assert.InRange(DeviceFloat(CAL_BLOCK + 4 * point), 8.5F, 11.5F)
                              End Sub)
    End Sub

    ''' <summary>Factory reset puts the defaults in the editor and writes them to the display.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Factory_reset_writes_the_defaults(ByVal screen As String)
        OnCalibration(screen, Sub(s)
                                  SetDeviceFloat(SET_POINT_A, 99)
                                  Click(s, "ButtonFactoryReset")
                                  Assert.Equal(CSng(Item(s, Displays(screen).SetPoint).Value), DeviceFloat(SET_POINT_A))
                                  Assert.NotEqual(99, DeviceFloat(SET_POINT_A))
                              End Sub)
    End Sub

    ''' <summary>Display test sets the display's test flag (memory 6588).</summary>
    <Theory>
    <InlineData("DM650HM")> <InlineData("DM650LP")> <InlineData("DM650PM")> <InlineData("DM650RT")> <InlineData("DM650TM")> <InlineData("DM650VI")>
    Public Sub Display_test_is_sent(ByVal screen As String)
        OnCalibration(screen, Sub(s)
                                  SetDeviceFloat(6588, 0)
                                  Click(s, "ButtonDisplayTest")
                                  Assert.Equal(1.0F, DeviceFloat(6588))
                              End Sub)
    End Sub

    ''' <summary>A relay that tripped stays on (latched) after its set point is raised, until Reset Latched Relays.</summary>
    <Theory>
    <InlineData("DM670TM", "RLYA")> <InlineData("DM670PM", "RelayA")>
    Public Sub Latched_relays_are_reset(ByVal screen As String, ByVal relay As String)
        OnDisplay(screen, Sub(s)
                              SetDeviceFloat(SET_POINT_A, -100)
                              Click(s, "READPROCESS")
                              SetDeviceFloat(SET_POINT_A, 1000)
                              Click(s, "READPROCESS")
                              Assert.Equal("On", Item(s, relay).Text)
                              Click(s, "ResetLatchedRelays")
                              Click(s, "READPROCESS")
                              Assert.Equal("Off", Item(s, relay).Text)
                          End Sub)
    End Sub

    ''' <summary>DM650RT: Reset Total and Reset Batch start the display's total and batch count again.</summary>
    <Fact>
    Public Sub DM650RT_total_and_batch_are_reset()
        OnDisplay("DM650RT", Sub(s)
                                 StartTests.Pump(Function() False, 2000)
                                 Click(s, "READPROCESS")
                                 Assert.True(Val(Item(s, "Total_count").Text) > 60 AndAlso Val(Item(s, "BatchCount").Text) >= 1)
                                 Click(s, "ResetTotal")
                                 Click(s, "reset_batch")
                                 Click(s, "READPROCESS")
                                 Assert.True(Val(Item(s, "Total_count").Text) < 60)
                                 Assert.Equal(0.0, Val(Item(s, "BatchCount").Text))
                             End Sub)
    End Sub

    ''' <summary>DM650HM: a low-point RH correction makes the display read the reference RH; reset takes it off.</summary>
    <Fact>
    Public Sub DM650HM_RH_correction_and_reset()
        OnCalibration("DM650HM", Sub(s)
                                     Item(s, "LowRH_sample").Value = 25D
                                     Click(s, "Cal_Low_RH")
                                     Assert.InRange(Val(Item(s, "RH_reading").Text.Split(" "c)(0)), 24.5, 25.5)
                                     Click(s, "ButtonresetCorrection")
                                     Assert.InRange(Val(Item(s, "RH_reading").Text.Split(" "c)(0)), 8.5, 11.5)
                                 End Sub)
    End Sub

    ''' <summary>DM650HM: Read Cal shows a new unit's RH correction points in the sample boxes.</summary>
    <Fact>
    Public Sub DM650HM_reads_the_calibration_of_a_new_unit()
        OnCalibration("DM650HM", Sub(s)
                                     Item(s, "LowRH_sample").Value = 20D
                                     StartTests.Closed.Clear()
                                     Click(s, "cmdReadCal")
                                     Assert.DoesNotContain(StartTests.Closed, Function(c) c.Contains("Error reading calibration"))
                                     Assert.Equal({11D, 50D, 75D}, {CDec(Item(s, "LowRH_sample").Value), CDec(Item(s, "MidRH_sample").Value), CDec(Item(s, "HighRH_sample").Value)})
                                 End Sub, fresh:=True)
    End Sub

    ''' <summary>DM650TM/DM670TM: Set RTD and Set mV switch the display's input; Read Signals shows ohms or mV.</summary>
    <Theory>
    <InlineData("DM650TM", "signal_read")> <InlineData("DM670TM", "Button1")>
    Public Sub RTD_and_thermocouple_signals(ByVal screen As String, ByVal readSignals As String)
        OnCalibration(screen, Sub(s)
                                  Click(s, "Set_RTD")
                                  Click(s, readSignals)
                                  Assert.InRange(Val(Item(s, "OhmsSignal").Text), 106.0, 109.0)
                                  Click(s, "SetmV")
                                  Click(s, readSignals)
                                  Assert.InRange(Val(Item(s, "mVSignal").Text), 0.7, 0.9)
                                  Assert.Equal(0.0, Val(Item(s, "OhmsSignal").Text))
                              End Sub)
    End Sub

    ''' <summary>DM650TM/DM670TM: the thermocouple button loads the Type K lin table, the type chosen loads its own;
    ''' Write sends the sensor's title to the display.</summary>
    <Theory>
    <InlineData("DM650TM", "butSensorTC", "cboTCSelection")> <InlineData("DM670TM", "cmdTC", "cboTC")>
    Public Sub Thermocouple_type_loads_its_lin_table(ByVal screen As String, ByVal tcButton As String, ByVal types As String)
        OnDisplay(screen, Sub(s)
                              Click(s, tcButton)
                              Assert.Equal("Type K", Smart_Display_comms.DM600_config.title.Trim())
                              Item(s, types).SelectedIndex = 1
                              Assert.Equal("Type J", Smart_Display_comms.DM600_config.title.Trim())
                              Click(s, "ToolStripButtonWrite")
                              Assert.StartsWith("Type J", Text.Encoding.ASCII.GetString(SimDevice.Memory, 53248 + 216, 16))
                          End Sub)
    End Sub

    ''' <summary>The connection diagram opens beside the screen, which will not close while it is open.</summary>
    <Theory>
    <InlineData("DM650HM", "ButtonConDiagram", "DM650ConnectionWizard")> <InlineData("DM650LP", "ButtonConDiagram", "DM650ConnectionWizard")>
    <InlineData("DM650PM", "ButtonConDiagram", "DM650ConnectionWizard")> <InlineData("DM650RT", "ButtonConDiagram", "DM650ConnectionWizard")>
    <InlineData("DM650TM", "butConnectionDiagram", "DM650ConnectionWizard")> <InlineData("DM650VI", "ButtonConDiagram", "DM650ConnectionWizard")>
    <InlineData("DM670TM", "ButtonConDiagram", "DM670ConnectionWizard")>
    Public Sub Connection_diagram_opens_and_holds_the_screen(ByVal screen As String, ByVal button As String, ByVal wizard As String)
        OnDisplay(screen, Sub(s)
                              Click(s, button)
                              Dim diagram As Form = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().Name = wizard)
                              s.Close()
                              Assert.True(s.Visible)
                              Assert.Contains(StartTests.Closed, Function(c) c.Contains("Please close connection diagram"))
                              diagram.Close()
                          End Sub)
    End Sub

    ''' <summary>DM650LP/DM670TM open their ground-loop warning until it is told not to show again.</summary>
    <Theory>
    <InlineData("DM650LP", "DM650LPGroundLoopWarning")> <InlineData("DM670TM", "DM670TMGroundLoopWarning")>
    Public Sub Ground_loop_warning_opens_with_the_screen(ByVal screen As String, ByVal warning As String)
        OnDisplay(screen, Sub(s) Assert.Contains(StartTests.Closed, Function(c) c.StartsWith(warning & "|")), alert:=False)
    End Sub

    ''' <summary>VALNOTRA710: Record logs the process values to the model's CSV log until Halt.</summary>
    <Fact>
    Public Sub VALNOTRA710_records_the_process_values()
        Dim file As String = Logger.LogFilePath(Customise.VALNOTRA710_MODEL, Customise.Supplier_Name)
        IO.File.Delete(file)
        OnDisplay("VALNOTRA710", Sub(s)
                                     Click(s, "ToolStripButtonScan")
                                     Click(s, "ButtonScreen")
                                     Assert.True(CType(Item(s, "Timerscan"), Timer).Enabled)
                                     Click(s, "ButtonHalt")
                                     Assert.False(CType(Item(s, "Timerscan"), Timer).Enabled)
                                 End Sub)
        Dim rows As String() = IO.File.ReadAllLines(file)
        Assert.Equal("Date/Time,Event,Signal,Process,mAOutput", rows(0).TrimEnd(","c))
        Assert.InRange(Val(rows(1).Split(","c)(3)), 29.0, 31.0)
    End Sub

    ''' <summary>VALNOTRA710, behind the calibration gate: the 4 mA output point goes to the device and reads back.</summary>
    <Fact>
    Public Sub VALNOTRA710_output_calibration_point()
        OnCalibration("VALNOTRA710", Sub(s)
                                         Item(s, "txtCalSample").Text = "4.012"
                                         Click(s, "ButtonCal_4mA")
                                         Item(s, "TxtCalOut4mA").Text = ""
                                         Click(s, "cmdReadCal")
                                         Assert.Equal("4.012", Item(s, "TxtCalOut4mA").Text)
                                     End Sub)
    End Sub

    ''' <summary>DM650TM relay rules: the set point shows in °F as well, the dead band (a difference) with no 32 offset; a high band set below the low band swaps with it.</summary>
    <Fact>
    Public Sub DM650TM_relay_set_point_units_and_band_order()
        OnDisplay("DM650TM", Sub(s)
                                 Item(s, "SetPoint_A").Value = 25D
                                 Assert.Equal(77D, CDec(Item(s, "SetPoint_A_F").Value))
                                 Item(s, "DeadBand_A").Value = 5D
                                 Assert.Equal(9D, CDec(Item(s, "DeadBand_A_F").Value))
                                 Item(s, "LowBand_A").Value = 20D
                                 Item(s, "HighBand_A").Value = 30D
                                 Item(s, "HighBand_A").Value = 10D
                                 Assert.Equal(10D, CDec(Item(s, "LowBand_A").Value))
                                 Assert.Equal(20D, CDec(Item(s, "HighBand_A").Value))
                                 Assert.Equal(20D, Smart_Display_comms.DM600_config.floats(7))
                             End Sub)
    End Sub

    ''' <summary>DM650PM relay bands: a high band set below the low band swaps with it, and both bands are stored.</summary>
    <Fact>
    Public Sub DM650PM_band_order_stores_both_bands()
        OnDisplay("DM650PM", Sub(s)
                                 Item(s, "HighBand").Value = 30D
                                 Item(s, "LowBand").Value = 20D
                                 Item(s, "HighBand").Value = 10D
                                 Assert.Equal(10D, CDec(Item(s, "LowBand").Value))
                                 Assert.Equal(20D, CDec(Item(s, "HighBand").Value))
                                 Assert.Equal(10D, CDec(Smart_Display_comms.DM600_config.floats(6)))
                                 Assert.Equal(20D, CDec(Smart_Display_comms.DM600_config.floats(7)))
                             End Sub)
    End Sub

    ''' <summary>DM650PM: the null digits setting "Digit 6" written to the display reads back as itself.</summary>
    <Fact>
    Public Sub DM650PM_null_digits_read_back()
        OnDisplay("DM650PM", Sub(s)
                                 Item(s, "ComboBoxNullDigits").SelectedIndex = 3
                                 Click(s, "ToolStripButtonWrite")
                                 Item(s, "ComboBoxNullDigits").SelectedIndex = 0
                                 Click(s, "ToolStripButtonRead")
                                 Assert.Equal(3, Item(s, "ComboBoxNullDigits").SelectedIndex)
                             End Sub)
    End Sub

    ''' <summary>DM650RT: Set mA stores the mA input (config int 2 is 0), Set V the volts input (1).</summary>
    <Fact>
    Public Sub DM650RT_set_mA_stores_the_mA_input()
        OnCalibration("DM650RT", Sub(s)
                                     Click(s, "Set_10V_cal")
                                     Assert.Equal(1, CInt(Smart_Display_comms.DM600_config.int(2)))
                                     Click(s, "Set_0_10_mA_cal")
                                     Assert.Equal(0, CInt(Smart_Display_comms.DM600_config.int(2)))
                                 End Sub)
    End Sub

    ''' <summary>DM670TM preset input: the preset temperature shows in °F as well and goes to the display at once (config float 15).</summary>
    <Fact>
    Public Sub DM670TM_preset_temperature_goes_to_the_display()
        OnDisplay("DM670TM", Sub(s)
                                 SetDeviceFloat(53484 + 4 * 15, 0)
                                 Item(s, "presetSensorC").Value = 25D
                                 Assert.Equal(77D, CDec(Item(s, "PresetSensorF").Value))
                                 Assert.Equal(25.0F, DeviceFloat(53484 + 4 * 15))
                             End Sub)
    End Sub

    ''' <summary>Read ID takes only a passkey ID ("1" and four digits); a larger ID is reported and the boxes stay.</summary>
    <Fact>
    Public Sub Passkey_read_rejects_an_ID_that_is_no_passkey()
        OnDisplay("DM650LP", Sub(s)
                                 BitConverter.GetBytes(CShort(25000)).CopyTo(SimDevice.Memory, MANIFEST)
                                 Item(s, "NumericUpDownPassword1").Value = 7
                                 Click(s, "ReadID")
                                 Assert.Contains(StartTests.Closed, Function(c) c.EndsWith("|Error Reading ID"))
                                 Assert.Equal(7D, CDec(Item(s, "NumericUpDownPassword1").Value))
                             End Sub)
    End Sub

    ''' <summary>A high band set below the low band swaps with it, and both go to the configuration.</summary>
    <Theory>
    <InlineData("DM670TM", "LowBand_A", "HighBand_A", 6)> <InlineData("DM670PM", "LowBandB", "HighBandB", 10)>
    Public Sub A_swapped_band_keeps_both_limits(ByVal screen As String, ByVal low As String, ByVal high As String, ByVal lowFloat As Integer)
        OnDisplay(screen, Sub(s)
                              Item(s, high).Value = 30D
                              Item(s, low).Value = 20D
                              Item(s, high).Value = 10D
                              Assert.Equal(10D, CDec(Item(s, low).Value))
                              Assert.Equal(10D, CDec(Smart_Display_comms.DM600_config.floats(lowFloat)))
                              Assert.Equal(20D, CDec(Smart_Display_comms.DM600_config.floats(lowFloat + 1)))
                          End Sub)
    End Sub

    ''' <summary>DM670TM: Read shows the display's number of readings to average (config int 12).</summary>
    <Fact>
    Public Sub DM670TM_read_shows_the_averaging_count()
        OnDisplay("DM670TM", Sub(s)
                                 BitConverter.GetBytes(CShort(200)).CopyTo(SimDevice.Memory, 53484 + 64 + 2 * 12)
                                 Click(s, "ToolStripButtonRead")
                                 Assert.Equal(200D, CDec(Item(s, "NoAvgReadings").Value))
                             End Sub)
    End Sub

    ''' <summary>With the display unplugged after connecting, Read reports it and leaves the editor.</summary>
    <Fact>
    Public Sub Read_without_the_display_reports_it()
        OnDisplay("DM670TM", Sub(s)
                                 Item(s, "SetPoint_A").Value = 5D
                                 SimDevice.Attach(Nothing)
                                 Click(s, "ToolStripButtonRead")
                                 Assert.Contains(StartTests.Closed, Function(c) c.Contains("UpLoad did not work"))
                                 Assert.Equal(5D, CDec(Item(s, "SetPoint_A").Value))
                             End Sub)
    End Sub

    ''' <summary>DM650HM: File Save keeps the tag as edited on the screen.</summary>
    <Fact>
    Public Sub DM650HM_file_save_keeps_the_edited_tag()
        Dim file As String = "/tmp/sysarex_display_DM650HM_tag.xml"
        IO.File.Delete(file)
        OnDisplay("DM650HM", Sub(s)
                                 Item(s, "ReadTag").Text = "HM-SAVED-7"
                                 StartTests.FileAnswer = file
                                 Click(s, "ToolStripButtonFileSave")
                                 Assert.Contains("HM-SAVED-7", IO.File.ReadAllText(file))
                             End Sub)
    End Sub

    ''' <summary>DM650LP: the display value shows the decimal places chosen (index 3: two).</summary>
    <Fact>
    Public Sub DM650LP_display_value_shows_the_chosen_decimals()
        OnDisplay("DM650LP", Sub(s)
                                 Item(s, "cboDecimalPlaces").SelectedIndex = 3
                                 Click(s, "READPROCESS")
                                 Assert.Matches("^-?[0-9]+\.[0-9]{2}$", Item(s, "Display_PV").Text.Trim())
                             End Sub)
    End Sub

    ''' <summary>DM650LP: Read shows one null digit (config word 12 = 1) as the one-digit choice.</summary>
    <Fact>
    Public Sub DM650LP_reads_one_null_digit()
        OnDisplay("DM650LP", Sub(s)
                                 BitConverter.GetBytes(CShort(1)).CopyTo(SimDevice.Memory, 53484 + 64 + 2 * 12)
                                 Click(s, "ToolStripButtonRead")
                                 Assert.Equal(3, CInt(Item(s, "ComboBoxNullDigits").SelectedIndex))
                             End Sub)
    End Sub

    ''' <summary>With the display unplugged after connecting, Sync reports that it did not work.</summary>
    <Theory>
    <InlineData("DM650HM")> <InlineData("DM650LP")>
    Public Sub Clock_sync_without_the_display_reports_it(ByVal screen As String)
        OnDisplay(screen, Sub(s)
                              SimDevice.Attach(Nothing)
                              StartTests.Closed.Clear()
                              Click(s, Displays(screen).Sync)
                              Assert.Contains(StartTests.Closed, Function(c) c.EndsWith("did not work"))
                          End Sub)
    End Sub

    ''' <summary>DM650TM/DM650VI: when a band change swaps the high and low bands, both go to the configuration.</summary>
    <Theory>
    <InlineData("DM650TM", "HighBand_A", "LowBand_A")> <InlineData("DM650VI", "HighBand", "LowBand")>
    Public Sub A_band_swap_keeps_both_bands(ByVal screen As String, ByVal high As String, ByVal low As String)
        OnDisplay(screen, Sub(s)
                              Item(s, low).Value = 20D
                              Item(s, high).Value = 30D
                              Item(s, high).Value = 10D
                              Assert.Equal(10D, Smart_Display_comms.DM600_config.floats(6))
                              Assert.Equal(20D, Smart_Display_comms.DM600_config.floats(7))
                          End Sub)
    End Sub

    ''' <summary>DM650TM: the sensor title saved in a configuration file comes back when the file is loaded.</summary>
    <Fact>
    Public Sub DM650TM_file_load_keeps_the_sensor_title()
        Dim file As String = "/tmp/sysarex_title_DM650TM.xml"
        IO.File.Delete(file)
        OnDisplay("DM650TM", Sub(s)
                                 Click(s, "butSensorTC")
                                 StartTests.FileAnswer = file
                                 Click(s, "ToolStripButtonFileSave")
                                 StartTests.FileAnswer = file
                                 Click(s, "ToolStripButtonFileLoad")
                                 Assert.Equal("Type K", Smart_Display_comms.DM600_config.title.Trim())
                             End Sub)
    End Sub

    ''' <summary>DM650TM preset input: the Celsius preset goes to the display at once (config float 15).</summary>
    <Fact>
    Public Sub DM650TM_preset_temperature_goes_to_the_display()
        OnDisplay("DM650TM", Sub(s)
                                 SetDeviceFloat(53484 + 4 * 15, 0)
                                 Item(s, "updPresetSensorC").Value = 25D
                                 Assert.Equal(25.0F, DeviceFloat(53484 + 4 * 15))
                             End Sub)
    End Sub

    ''' <summary>DM650VI, behind the calibration gate: Set mA switches the display and the input type to mA (int 2 = 0).</summary>
    <Fact>
    Public Sub DM650VI_set_mA_sets_the_mA_input_type()
        OnCalibration("DM650VI", Sub(s)
                                     Click(s, "Set_10V_cal")
                                     Click(s, "Set_0_10_mA_cal")
                                     Assert.Equal(CByte(0), SimDevice.DisplaySignal)
                                     Assert.Equal(0, CInt(Smart_Display_comms.DM600_config.int(2)))
                                 End Sub)
    End Sub

    ''' <summary>X-Y table: a signal typed below the range the column takes (DM650RT ±55, DM650LP -0.1 to 25) is set
    ''' back to the low end.</summary>
    <Theory>
    <InlineData("DM650RT", -55)>
    <InlineData("DM650LP", 0)>
    Public Sub A_signal_below_the_range_is_set_to_the_low_end(ByVal screen As String, ByVal low As Decimal)
        OnDisplay(screen, Sub(s)
                              Item(s, "SetX_Y").Checked = True
                              Dim grid As DataGridView = Item(s, "DataGridProfile")
                              grid.CurrentCell = grid.Rows(0).Cells(0)
                              grid.BeginEdit(True)
                              grid.EditingControl.Text = "-60"
                              grid.EndEdit()
                              Assert.Equal(low, CDec(grid.Rows(0).Cells(0).Value))
                          End Sub)
    End Sub

    ''' <summary>DM650RT: a message box takes the letters, digits and space typed in it and turns other keys away.</summary>
    <Fact>
    Public Sub DM650RT_message_box_turns_away_other_keys()
        OnDisplay("DM650RT", Sub(s)
                                 Dim box As TextBox = Item(s, "TextBoxmessage0")
                                 box.Text = ""
                                 For Each c As Char In "A! b?"
                                     Dim m As System.Windows.Forms.Message = System.Windows.Forms.Message.Create(box.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)
                                     GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {m})
                                 Next
                                 Assert.Equal("A b", box.Text)
                             End Sub)
    End Sub

End Class
