' The jobs of the VALNOTRA1600B/T/T_PRO/VI/VI_AVA and VALNOTRA1600F/_BASIC/_COUNTER screens, from Welcome's
' menu items against the simulated DIN devices (SimDevice, SYSAREX_DEVICE names of Quick Connect).
Partial Public Class DinTests

    ''' <summary>Screen class, Welcome menu item, device (Quick Connect name), tag box, device address of the tag.</summary>
    Private Shared ReadOnly din As New Dictionary(Of String, String()) From {
        {"VALNOTRA1600B", {"VALNOTRA1600B", "DIN_BRG", "txtTagNumber1", CStr(&H1028)}},
        {"VALNOTRA1600T", {"TemperatureConditionerToolStripMenuItem", "DIN_UNI", "txtTagNumber1", CStr(&H1028)}},
        {"VALNOTRA1600T_PRO", {"ProcessSignalConditionerToolStripMenuItem", "DIN_UNI", "txtTagNumber1", CStr(&H1028)}},
        {"VALNOTRA1600VI", {"BasicSetupToolStripMenuItem1", "DIN_VI", "txtTagNumber1", CStr(&H1028)}},
        {"VALNOTRA1600VI_AVA", {"AdvancedSetupToolStripMenuItem1", "DIN_VI", "txtTagNumber1", CStr(&H1028)}},
        {"VALNOTRA1600F", {"VALNOTRA1600F_Frequency", "DIN_FRQ", "TagNumber", CStr(&HE000 + 236)}},
        {"VALNOTRA1600F_BASIC", {"VALNOTRA1600F", "DIN_FRQ", "TagNumber", CStr(&HE000 + 236)}},
        {"VALNOTRA1600F_COUNTER", {"VALNOTRA1600FCounter", "DIN_FRQ", "TagNumber", CStr(&HE000 + 236)}}}

    ''' <summary>The screens of the block-protocol conditioners (configuration at E000/1000).</summary>
    Public Shared Function BlockScreens() As IEnumerable(Of Object())
        ' Each key of din becomes a one-argument row, so every theory fed by BlockScreens runs
        ' once for each of the eight screens, and the key is passed in as name.
        Return din.Keys.Select(Function(k) New Object() {k})
    End Function

    ''' <summary>A control (or toolstrip item) of the screen by its field name.</summary>
    Friend Shared Function Ctl(ByVal screen As Form, ByVal name As String) As Object
        ' The member is found by name as an instance property, public or not and in any letter
        ' case, then read from the screen; a name with no such property leaves GetProperty
        ' returning Nothing, so the GetValue call throws instead of returning Nothing.
        Return screen.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or
                                            Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase).GetValue(screen)
    End Function

    ''' <summary>
    ''' Works for anything that has a PerformClick method (buttons, toolstrip items, radio buttons),
    ''' because the call on the Object is bound late at run time; an object without that method
    ''' fails only when the call is made.
    ''' </summary>
    Friend Shared Sub Click(ByVal screen As Form, ByVal name As String)
        Dim c As Object = Ctl(screen, name)
        c.PerformClick()
    End Sub

    ''' <summary>Attaches the screen's device, opens the screen from its Welcome menu item and, once the
    ''' device is seen (Write enabled), runs act on it; the device is detached after.</summary>
    Friend Shared Sub OnDin(ByVal name As String, ByVal act As Action(Of Form))
        ' The device named in column 1 of the screen's row is attached before the screen opens,
        ' e.g. "DIN_FRQ" for all three VALNOTRA1600F screens; the Finally below always detaches
        ' it, even when act fails.
        SimDevice.Attach(din(name)(1))
        Try
            ' Column 0 names the Welcome menu item that opens this screen, which is not always the
            ' screen name, e.g. VALNOTRA1600F_BASIC is opened from the item VALNOTRA1600F.
            Dim menu As ToolStripMenuItem = CType(Ctl(SysaRex.My.MyProject.Forms.Welcome, din(name)(0)), ToolStripMenuItem)
            Dim open As Action = Sub() menu.PerformClick()
            ' Act waits until Write is enabled because that is when the screen has seen the
            ' device; Pump must return True within its own limit, or the assertion fails before
            ' act runs.
            Dim ready As Action(Of Form) = Sub(s)
                                               Assert.True(StartTests.Pump(Function() CType(Ctl(s, "ToolStripButtonWrite"), ToolStripItem).Enabled))
                                               act(s)
                                           End Sub
            ' The screen type is known only from its name, so OnScreen(Of T) is closed over it at
            ' run time, e.g. "VALNOTRA1600T_PRO" gives SysaRex.VALNOTRA1600T_PRO; a name with no
            ' such type leaves GetType returning Nothing and MakeGenericMethod throws.
            Dim onScreen = GetType(StartTests).GetMethod("OnScreen").MakeGenericMethod(GetType(Welcome).Assembly.GetType("SysaRex." & name))
            Try
                ' Exceptions raised inside a reflected call arrive wrapped in
                ' TargetInvocationException, so the inner one is thrown again to let assertion
                ' failures from act reach the test runner as themselves.
                onScreen.Invoke(Nothing, {open, ready})
            Catch ex As Reflection.TargetInvocationException
                Throw ex.InnerException
            End Try
        Finally
            ' Attaching Nothing leaves no simulated device behind for the next test, whether act
            ' passed or failed.
            SimDevice.Attach(Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Reads n raw bytes of the simulated device memory from offset at as ASCII text, with
    ''' surrounding whitespace trimmed, so a padded tag compares equal to the text typed.
    ''' </summary>
    Private Shared Function DeviceText(ByVal at As Integer, ByVal n As Integer) As String
        Return Text.Encoding.ASCII.GetString(SimDevice.Memory, at, n).Trim()
    End Function

    ''' <summary>
    ''' Column 3 holds the tag's device address: &amp;H1028 (4136) for the B, T and VI screens,
    ''' &amp;HE000 + 236 (57580) for the F screens.
    ''' </summary>
    <Theory>
    <MemberData(NameOf(BlockScreens))>
    Public Sub Write_sends_the_tag_to_the_device_and_read_brings_it_back(ByVal name As String)
        ' The address is stored as text in the string array, so it is turned back into an Integer
        ' here.
        Dim tagAt As Integer = CInt(din(name)(3))
        OnDin(name, Sub(s)
                        ' Column 2 names the tag box, txtTagNumber1 or TagNumber depending on the
                        ' screen.
                        Dim tag As TextBox = CType(Ctl(s, din(name)(2)), TextBox)
                        tag.Text = "FT101"
                        Click(s, "ToolStripButtonWrite")
                        ' Exactly five bytes are read because "FT101" is five characters, so this
                        ' checks the device bytes directly and not through the screen.
                        Assert.Equal("FT101", DeviceText(tagAt, 5))
                        ' The box is overwritten before Read, so the final check can only pass if
                        ' Read really fetched the tag from the device.
                        tag.Text = "OTHER"
                        Click(s, "ToolStripButtonRead")
                        Assert.Equal("FT101", tag.Text.Trim())
                    End Sub)
    End Sub

    <Theory>
    <MemberData(NameOf(BlockScreens))>
    Public Sub File_save_writes_the_configuration_and_load_brings_it_back(ByVal name As String)
        ' One file per screen keeps the eight theory rows apart, and deleting it first means a
        ' file left by an earlier run cannot satisfy the Contains check; deleting a missing file
        ' does not throw.
        Dim file As String = "/tmp/dintests_" & name & ".xml"
        IO.File.Delete(file)
        OnDin(name, Sub(s)
                        Dim tag As TextBox = CType(Ctl(s, din(name)(2)), TextBox)
                        tag.Text = "PT202"
                        ' FileAnswer is set before each of the two clicks, so Save and Load both
                        ' use this one path.
                        StartTests.FileAnswer = file
                        Click(s, "ToolStripButtonFileSave")
                        ' The saved file is checked as text for the tag, before the box is changed
                        ' and Load is expected to bring "PT202" back.
                        Assert.Contains("PT202", IO.File.ReadAllText(file))
                        tag.Text = "OTHER"
                        StartTests.FileAnswer = file
                        Click(s, "ToolStripButtonFileLoad")
                        Assert.Equal("PT202", tag.Text.Trim())
                    End Sub)
    End Sub

    ''' <summary>
    ''' CALIBRATION_ON is shared state, so it is switched on only for this test and switched off
    ''' again in the Finally whatever happens.
    ''' </summary>
    <Fact>
    Public Sub VI_current_calibration_mode_and_20mA_point_reach_the_device_and_read_back()
        Customise.CALIBRATION_ON = True
        Try
            OnDin("VALNOTRA1600VI", Sub(s)
                                        Click(s, "Calibration")
                                        Click(s, "ButtonCalCurrent_1")
                                        ' After the current-calibration button, the device byte at
                                        ' &HE000 + 214 (57558) must hold 4.
                                        Assert.Equal(4, SimDevice.Memory(&HE000 + 214))
                                        Click(s, "ButtonCal20mAIn_1")
                                        Click(s, "cmdReadCal")
                                        ' Val reads the leading number of the box text, and any
                                        ' reading from 18.5 to 21.5 counts as the 20 mA point read
                                        ' back.
                                        Assert.InRange(Val(CType(Ctl(s, "txt20mACal_1"), TextBox).Text), 18.5, 21.5)
                                    End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    ''' <summary>The mV input sets the family's mV input range (-105 to 205) and Write sends its low end.</summary>
    <Fact>
    Public Sub Process_mV_input_sends_its_input_range_to_the_unit()
        OnDin("VALNOTRA1600T_PRO", Sub(s)
                                       ' The slide input is checked first so that checking mV
                                       ' afterwards is a change of state and not a repeat of the
                                       ' current one.
                                       CType(Ctl(s, "RadButtInSlide"), RadioButton).Checked = True
                                       CType(Ctl(s, "RadioButtonmV"), RadioButton).Checked = True
                                       Click(s, "ToolStripButtonWrite")
                                       ' BitConverter reads the four bytes at &HE000 + 192 (57536)
                                       ' as a Single, which must be exactly -105.
                                       Assert.Equal(-105.0F, BitConverter.ToSingle(SimDevice.Memory, &HE000 + 192))
                                   End Sub)
    End Sub

    ''' <summary>The mA input's default table ends with the input 50.5 (float 6), and Write sends it.</summary>
    <Fact>
    Public Sub VI_advanced_mA_input_sends_its_default_table_to_the_unit()
        OnDin("VALNOTRA1600VI_AVA", Sub(s)
                                        ' Volts is checked before mA for the same reason as in the
                                        ' mV test, and the float checked is the one at &HE000 + 24
                                        ' (57368).
                                        CType(Ctl(s, "RadButtIn1Volts"), RadioButton).Checked = True
                                        CType(Ctl(s, "RadButtIn1mA"), RadioButton).Checked = True
                                        Click(s, "ToolStripButtonWrite")
                                        Assert.Equal(50.5F, BitConverter.ToSingle(SimDevice.Memory, &HE000 + 24))
                                    End Sub)
    End Sub

#Region "VALNOTRA1600F frequency and counter screens (DIN_FRQ)"

    ''' <summary>The mode each VALNOTRA1600F screen keeps the unit in (its configuration byte 1).</summary>
    Private Shared ReadOnly frqMode As New Dictionary(Of String, Byte) From {
        {"VALNOTRA1600F", 1}, {"VALNOTRA1600F_BASIC", 0}, {"VALNOTRA1600F_COUNTER", 2}}

    ''' <summary>
    ''' Three rows, one for each VALNOTRA1600F screen in frqMode.
    ''' </summary>
    Public Shared Function FrqScreens() As IEnumerable(Of Object())
        Return frqMode.Keys.Select(Function(k) New Object() {k})
    End Function

    ''' <summary>OnDin with the DIN_FRQ unit as it leaves the factory, set to the screen's mode.</summary>
    Private Shared Sub OnFrq(ByVal name As String, ByVal act As Action(Of Form))
        ' The mode byte is stored only once the screen has seen the device and just before act,
        ' e.g. 2 at &HE000 + 1 for VALNOTRA1600F_COUNTER.
        OnDin(name, Sub(s)
                        SimDevice.Memory(&HE000 + 1) = frqMode(name)
                        act(s)
                    End Sub)
    End Sub

    ''' <summary>Clicks a button as a user does, its tab page brought to the front first.</summary>
    Private Shared Sub Press(ByVal screen As Form, ByVal name As String)
        ' Walks up from the button through every parent to the form, and each TabPage met is made
        ' the selected tab of its TabControl, so a button on nested tabs has all of them brought
        ' to the front before the click.
        Dim button As Button = CType(Ctl(screen, name), Button)
        Dim p As Control = button.Parent
        Do Until p Is Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
            p = p.Parent
        Loop
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Gets a NumericUpDown by name, so tests can set its Value or read its Minimum.
    ''' </summary>
    Private Shared Function Box(ByVal screen As Form, ByVal name As String) As NumericUpDown
        Return CType(Ctl(screen, name), NumericUpDown)
    End Function

    ''' <summary>
    ''' Val returns 0 for text that does not start with a number, so an empty label reads as 0
    ''' instead of failing.
    ''' </summary>
    Private Shared Function Shown(ByVal screen As Form, ByVal name As String) As Double
        Return Val(CType(Ctl(screen, name), Control).Text)
    End Function

    <Theory>
    <MemberData(NameOf(FrqScreens))>
    Public Sub Frequency_screen_quick_memory_keeps_and_recalls_the_tag(ByVal name As String)
        ' The tag is saved, overwritten and then loaded back, so the check passes only if the load
        ' restores what the save kept.
        OnFrq(name, Sub(s)
                        Dim tag As TextBox = CType(Ctl(s, "TagNumber"), TextBox)
                        tag.Text = "QM7"
                        Click(s, "ToolStripButton1WorkingSave")
                        tag.Text = "OTHER"
                        Click(s, "ToolStripButton1WorkingLoad")
                        Assert.Equal("QM7", tag.Text.Trim())
                    End Sub)
    End Sub

    ''' <summary>Read Process shows what the unit measures (the simulated inputs run near 10 Hz, counts near 20).</summary>
    <Theory>
    <InlineData("VALNOTRA1600F", "Frequency_A")>
    <InlineData("VALNOTRA1600F_BASIC", "Frequency_A")>
    <InlineData("VALNOTRA1600F_COUNTER", "count_A")>
    Public Sub Frequency_screen_shows_the_live_reading(ByVal name As String, ByVal label As String)
        ' One range covers both cases named in the summary: a reading near 10 Hz and a count near
        ' 20 both fall in 8.9 to 21.1.
        OnFrq(name, Sub(s)
                        Click(s, "READPROCESS")
                        Assert.InRange(Shown(s, label), 8.9, 21.1)
                    End Sub)
    End Sub

    ''' <summary>
    ''' The log path comes from the model and supplier names and is deleted first, so the rows read
    ''' later must come from this run.
    ''' </summary>
    <Theory>
    <MemberData(NameOf(FrqScreens))>
    Public Sub Frequency_screen_records_the_readings_to_the_model_log(ByVal name As String)
        Dim file As String = Logger.LogFilePath(Customise.VALNOTRA1600F_MODEL, Customise.Supplier_Name)
        IO.File.Delete(file)
        OnFrq(name, Sub(s)
                        ' Scan, then ButtonScreen, must start Timerscan, and ButtonHalt must stop
                        ' it again.
                        Click(s, "ToolStripButtonScan")
                        Click(s, "ButtonScreen")
                        Assert.True(CType(Ctl(s, "Timerscan"), Timer).Enabled)
                        Click(s, "ButtonHalt")
                        Assert.False(CType(Ctl(s, "Timerscan"), Timer).Enabled)
                    End Sub)
        ' The log is read only after OnFrq has returned and detached the device; ReadAllLines
        ' throws if no log was written at all.
        Dim rows() As String = IO.File.ReadAllLines(file)
        Assert.StartsWith("Date/Time,Event,Signal", rows(0))
        ' Row 1 is the first record; its third comma-separated field must lie between 98.9 and
        ' 101.1.
        Assert.InRange(Val(rows(1).Split(","c)(2)), 98.9, 101.1)
    End Sub

    ''' <summary>A preset frequency written to the unit is what it then measures on input A.</summary>
    <Theory>
    <InlineData("VALNOTRA1600F")>
    <InlineData("VALNOTRA1600F_BASIC")>
    Public Sub Preset_frequency_is_measured_by_the_unit(ByVal name As String)
        ' 1234.5 fits a Single exactly, so the preset can travel through the unit's float and
        ' still compare equal as a Double.
        OnFrq(name, Sub(s)
                        CType(Ctl(s, "SetPresetA"), CheckBox).Checked = True
                        Box(s, "PresetA").Value = 1234.5D
                        Click(s, "ToolStripButtonWrite")
                        Click(s, "READPROCESS")
                        Assert.Equal(1234.5, Shown(s, "Frequency_A"))
                    End Sub)
    End Sub

    ''' <summary>Write sends all 16 linearisation points, the last M factor whole (&amp;HE100: 32 floats, 128 bytes).</summary>
    <Fact>
    Public Sub Write_sends_the_last_linearisation_point_whole()
        ' Sixteen points are set so that row 15 is the last one in use; its second cell is written
        ' as 2.5.
        OnFrq("VALNOTRA1600F", Sub(s)
                                   Box(s, "NoCorrectionPoints").Value = 16
                                   CType(Ctl(s, "DataGridChannel1"), DataGridView).Rows(15).Cells(1).Value = 2.5D
                                   Click(s, "ToolStripButtonWrite")
                                   ' Each table row holds two floats and cell 1 is the second, so
                                   ' row r lands at &HE100 + 8 * r + 4; row 15 gives offset 124,
                                   ' the last four bytes of the 128-byte table.
                                   Assert.Equal(2.5F, BitConverter.ToSingle(SimDevice.Memory, &HE100 + 124))
                               End Sub)
    End Sub

    ''' <summary>A latched relay (high level, setpoint below its source) is latched by the unit once it measures,
    ''' and Reset Relay clears it (configuration byte 31).</summary>
    <Theory>
    <MemberData(NameOf(FrqScreens))>
    Public Sub Relay_reset_clears_the_latched_relay(ByVal name As String)
        ' Relay action 1 with the setpoint at the box's Minimum keeps the measured value above the
        ' setpoint, so the unit latches byte 31 on the first Read Process.
        OnFrq(name, Sub(s)
                        CType(Ctl(s, "RelayActions"), ComboBox).SelectedIndex = 1
                        Box(s, "RelaySetpoint").Value = Box(s, "RelaySetpoint").Minimum
                        Click(s, "ToolStripButtonWrite")
                        Click(s, "READPROCESS")
                        Assert.Equal(1, SimDevice.Memory(&HE000 + 31))
                        ' Press is used instead of Click so the tab page holding ResetRelay is
                        ' brought to the front first.
                        Press(s, "ResetRelay")
                        Assert.Equal(0, SimDevice.Memory(&HE000 + 31))
                    End Sub)
    End Sub

    ''' <summary>A total reset brings the total back to the start value written to the unit.</summary>
    <Theory>
    <InlineData("VALNOTRA1600F", "ResetTotalA", "totalstart_A", "total_A")>
    <InlineData("VALNOTRA1600F", "ResetTotalB", "TotalStart_B", "total_B")>
    <InlineData("VALNOTRA1600F", "ResetAllTotals", "TotalStart_B", "total_B")>
    <InlineData("VALNOTRA1600F_COUNTER", "ResetTotalA", "totalstart_A", "total_A")>
    <InlineData("VALNOTRA1600F_COUNTER", "ResetTotalB", "TotalStart_B", "total_B")>
    <InlineData("VALNOTRA1600F_COUNTER", "ResetAllTotals", "totalstart_A", "total_A")>
    Public Sub Total_reset_starts_the_total_again_from_its_start_value(ByVal name As String, ByVal button As String, ByVal start As String, ByVal total As String)
        ' A start of -50000 is written first; after the reset and a reading, the total may have
        ' counted up by at most 200, hence the range -50000 to -49800.
        OnFrq(name, Sub(s)
                        Box(s, start).Value = -50000
                        Click(s, "ToolStripButtonWrite")
                        Click(s, button)
                        Click(s, "READPROCESS")
                        Assert.InRange(Shown(s, total), -50000, -49800)
                    End Sub)
    End Sub

    ''' <summary>With the relay pulsing on total A, the unit counts a batch each setpoint; the batch reset button
    ''' starts the count again.</summary>
    <Theory>
    <InlineData("VALNOTRA1600F")>
    <InlineData("VALNOTRA1600F_COUNTER")>
    Public Sub Batch_reset_starts_the_batch_count_again(ByVal name As String)
        ' Relay action 4 with a setpoint of 1 has the batch count go up as the total grows.
        OnFrq(name, Sub(s)
                        CType(Ctl(s, "RelayActions"), ComboBox).SelectedIndex = 4
                        Box(s, "RelaySetpoint").Value = 1
                        Click(s, "ToolStripButtonWrite")
                        ' The lambda reads the process again on every poll, and Pump has to see
                        ' TotalFunctionData reach 20 before the batch reset is tried.
                        Assert.True(StartTests.Pump(Function()
                                                        Click(s, "READPROCESS")
                                                        Return Shown(s, "TotalFunctionData") >= 20
                                                    End Function))
                        Press(s, "Button1")
                        Click(s, "READPROCESS")
                        ' The count just after the reset must be below 20, the level it had
                        ' reached before.
                        Assert.True(Shown(s, "TotalFunctionData") < 20)
                    End Sub)
    End Sub

    <Theory>
    <InlineData("VALNOTRA1600F")>
    <InlineData("VALNOTRA1600F_COUNTER")>
    Public Sub History_shows_what_the_unit_logged(ByVal name As String)
        ' ButtonReadHistory sits on a tab page, so Press brings that page forward; the two labels
        ' must then show the simulated version text and the model name followed by " Data".
        OnFrq(name, Sub(s)
                        Press(s, "ButtonReadHistory")
                        Assert.Equal("Software version 1.00", CType(Ctl(s, "SoftwareVersion"), Label).Text)
                        Assert.Equal(Customise.VALNOTRA1600F_MODEL & " Data", CType(Ctl(s, "DeviceLabel"), Label).Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub K_factor_is_written_to_the_unit_and_read_back()
        ' Writing with the K factor in use must set byte &HE000 + 11 to 1 and store 2.5 as the
        ' float at &HE000 + 40 + 4 * 14, which is &HE000 + 96 (57440).
        OnFrq("VALNOTRA1600F", Sub(s)
                                   CType(Ctl(s, "Use_K_factor_A"), CheckBox).Checked = True
                                   Box(s, "KfactorA").Value = 2.5D
                                   Click(s, "ToolStripButtonWrite")
                                   Assert.Equal(1, SimDevice.Memory(&HE000 + 11))
                                   Assert.Equal(2.5F, BitConverter.ToSingle(SimDevice.Memory, &HE000 + 40 + 4 * 14))
                                   ' The box is set to 1 before Read, so the final check passes
                                   ' only if 2.5 comes back from the device.
                                   Box(s, "KfactorA").Value = 1
                                   Click(s, "ToolStripButtonRead")
                                   Assert.Equal(2.5D, Box(s, "KfactorA").Value)
                               End Sub)
    End Sub

    ''' <summary>A meter factor edited in the user linearisation table reaches the unit's table (&amp;HE100).</summary>
    <Fact>
    Public Sub User_linearisation_point_reaches_the_unit()
        ' Row 0, cell 1 maps to &HE100 + 8 * 0 + 4, the second float of the table, by the same
        ' layout as the last-point test; byte &HE000 + 14 must become 1 once user linearisation is
        ' checked.
        OnFrq("VALNOTRA1600F", Sub(s)
                                   CType(Ctl(s, "Use_K_factor_A"), CheckBox).Checked = True
                                   CType(Ctl(s, "CheckBoxUserLin_A"), CheckBox).Checked = True
                                   CType(Ctl(s, "DataGridChannel1"), DataGridView).Rows(0).Cells(1).Value = 1.25D
                                   Click(s, "ToolStripButtonWrite")
                                   Assert.Equal(1, SimDevice.Memory(&HE000 + 14))
                                   Assert.Equal(1.25F, BitConverter.ToSingle(SimDevice.Memory, &HE100 + 4))
                               End Sub)
    End Sub

    ''' <summary>Output calibration behind CALIBRATION_ON: the preset shows the point's Cal button, the reading typed
    ''' in is kept by the unit as that point, and Read Calibration shows it.</summary>
    <Theory>
    <InlineData("ButtonPreset0_5mA_1", "ButtonCal0_5mA_1", "0.512", "TxtCalData_0_5mA_1")>
    <InlineData("ButtonPreset19_5mA_1", "ButtonCal19_5mA_1", "19.512", "TxtCalData_19_5mA_1")>
    <InlineData("ButtonPreset0_0V_1", "ButtonCal0_0V_1", "0.012", "TxtCalData_0_0V_1")>
    <InlineData("ButtonPreset10_0V_1", "ButtonCal10_0V_1", "10.012", "TxtCalData_10_0V_1")>
    Public Sub Output_calibration_point_is_kept_by_the_frequency_unit(ByVal preset As String, ByVal cal As String, ByVal measured As String, ByVal shownBox As String)
        ' Each row gives the preset button, the matching Cal button, the value typed in as the
        ' meter reading, and the box where Read Calibration must show that value again as the same
        ' text.
        Customise.CALIBRATION_ON = True
        Try
            OnFrq("VALNOTRA1600F", Sub(s)
                                       Click(s, "Calibration")
                                       Click(s, preset)
                                       CType(Ctl(s, "txtCalSample_1"), TextBox).Text = measured
                                       Click(s, cal)
                                       Click(s, "cmdReadCal")
                                       Assert.Equal(measured, CType(Ctl(s, shownBox), TextBox).Text)
                                   End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    ''' <summary>Factory reset (behind CALIBRATION_ON) sends the defaults and restarts the unit's history.</summary>
    <Fact>
    Public Sub Factory_reset_sends_the_defaults_and_restarts_the_history()
        ' The tag is written as "FR1" first, so the trimmed tag bytes reading empty after the
        ' reset show the reset cleared them.
        Customise.CALIBRATION_ON = True
        Try
            OnFrq("VALNOTRA1600F", Sub(s)
                                       CType(Ctl(s, "TagNumber"), TextBox).Text = "FR1"
                                       Click(s, "ToolStripButtonWrite")
                                       Click(s, "Calibration")
                                       Press(s, "ButtonFactoryReset")
                                       Assert.Equal("", DeviceText(&HE000 + 236, 8))
                                       ' After the reset the history must report an operating time
                                       ' starting at zero days, hours and minutes.
                                       Press(s, "ButtonReadHistory")
                                       Assert.StartsWith("0 Days 0 Hours 0 mins", CType(Ctl(s, "turbineOperationalTime"), Label).Text)
                                   End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    ''' <summary>A single input (sensor A and a control input) narrows the relay and output choices to input A
    ''' and is sent to the unit (configuration byte 0); Read shows it again.</summary>
    <Fact>
    Public Sub Single_input_type_narrows_the_choices_and_reaches_the_unit()
        ' Input type 1 must leave five relay actions and two output sources, and Write must store
        ' 1 in configuration byte 0 at &HE000.
        OnFrq("VALNOTRA1600F", Sub(s)
                                   Dim inputType As ComboBox = CType(Ctl(s, "cboSelectInputType"), ComboBox)
                                   inputType.SelectedIndex = 1
                                   Assert.Equal(5, CType(Ctl(s, "RelayActions"), ComboBox).Items.Count)
                                   Assert.Equal(2, CType(Ctl(s, "OutputSource"), ComboBox).Items.Count)
                                   Click(s, "ToolStripButtonWrite")
                                   Assert.Equal(1, SimDevice.Memory(&HE000))
                                   ' The combo is set back to 0 before Read, so the last check
                                   ' passes only if Read brings 1 back from the device.
                                   inputType.SelectedIndex = 0
                                   Click(s, "ToolStripButtonRead")
                                   Assert.Equal(1, inputType.SelectedIndex)
                               End Sub)
    End Sub

    ''' <summary>Quick Connect with the DIN_FRQ unit opens the selection dialog; its Basic and Advanced buttons open
    ''' those screens (Counter: WelcomeTests).</summary>
    <Theory>
    <InlineData("butBasic", "VALNOTRA1600F_BASIC")>
    <InlineData("butAdvanced", "VALNOTRA1600F")>
    Public Sub Quick_connect_opens_the_frequency_screen_chosen(ByVal button As String, ByVal screen As String)
        ' The target screen type is found from its name before anything opens, the same way OnDin
        ' does.
        Dim onScreen = GetType(StartTests).GetMethod("OnScreen").MakeGenericMethod(GetType(Welcome).Assembly.GetType("SysaRex." & screen))
        ' DIN_FRQ is attached directly instead of through OnDin, because here the screen is
        ' reached through Quick Connect and the selection dialog, not from a menu item.
        SimDevice.Attach("DIN_FRQ")
        Try
            StartTests.OnScreen(Of VALNOTRA1600F_Selection_Dialog)(
                Sub()
                    ' Welcome is enabled explicitly, since PerformClick does nothing on a disabled
                    ' item.
                    SysaRex.My.MyProject.Forms.Welcome.Enabled = True
                    SysaRex.My.MyProject.Forms.Welcome.QuickSelect.PerformClick()
                End Sub,
                Sub(d) onScreen.Invoke(Nothing, {New Action(Sub() CType(Ctl(d, button), Button).PerformClick()),
                                                 New Action(Of Form)(Sub(s) Assert.Equal(Customise.VALNOTRA1600F_MODEL, s.Text.Split(" "c)(0)))}))
        Finally
            ' Always detaches the device, as OnDin does for the other tests.
            SimDevice.Attach(Nothing)
        End Try
    End Sub

    ''' <summary>Home closes the screen (it hides) and Welcome can be used again.</summary>
    <Theory>
    <MemberData(NameOf(FrqScreens))>
    Public Sub Home_leaves_the_frequency_screen_for_Welcome(ByVal name As String)
        ' ToolStripButton1 must hide the screen, and after OnFrq returns Welcome must be enabled
        ' again.
        OnFrq(name, Sub(s)
                        Click(s, "ToolStripButton1")
                        Assert.False(s.Visible)
                    End Sub)
        Assert.True(SysaRex.My.MyProject.Forms.Welcome.Enabled)
    End Sub

#End Region

End Class
