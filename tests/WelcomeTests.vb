' Welcome's own jobs: Quick Connect, the selection dialogs, QuickSelect, Settings and Tools, and the lin tables.
Public Class WelcomeTests

    ''' <summary>
    ''' Every test drives this one default instance from My.Forms, so whatever a test leaves on it,
    ''' such as Enabled, carries into the next test.
    ''' </summary>
    Private Shared ReadOnly Property Main As Welcome
        Get
            Return SysaRex.My.MyProject.Forms.Welcome
        End Get
    End Property

    ''' <summary>Attaches the simulated device (FTDI or HID) and runs Quick Connect.</summary>
    Private Shared Sub QuickConnect(ByVal device As String)
        ' The same name goes to both simulated layers, so one helper serves FTDI names such as
        ' "DIN_UNI" and HID names such as "HID:08A1".
        SimDevice.Attach(device)
        HIDDLLInterface.Attach(device)
        ' A screen that hid itself instead of closing (an earlier test) leaves Welcome disabled under Mono.
        Main.Enabled = True
        ' Quick Connect starts from Welcome's QuickSelect button, and what it opens depends on the
        ' device attached just above.
        Main.QuickSelect.PerformClick()
    End Sub

    Private Shared Sub Detach()
        ' Nothing is passed to both layers so that neither keeps a device, and the no-device test
        ' relies on this before it expects "No Device Connected".
        SimDevice.Attach(Nothing)
        HIDDLLInterface.Attach(Nothing)
    End Sub

    ''' <summary>Quick Connect with the loop cable attached, then the model of QuickSelect opens its screen T.</summary>
    Private Shared Sub ViaQuickSelect(Of T As Form)(ByVal device As String, ByVal model As String, ByVal act As Action(Of T))
        StartTests.OnScreen(Of QuickSelect)(Sub() QuickConnect(device),
            Sub(q)
                ' Only the children of the root nodes are searched, so a root's own text never
                ' matches, and First fails the test if no child carries the model text.
                q.TreeView1.SelectedNode = q.TreeView1.Nodes.Cast(Of TreeNode)().SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)()).First(Function(n) n.Text = model)
                ' The target screen is opened while the QuickSelect screen is still being handled,
                ' so act runs with both of them up.
                StartTests.OnScreen(Of T)(Sub() q.ButtonOpenForm.PerformClick(), act)
            End Sub)
    End Sub

    ''' <summary>Opens T through the menu item and checks that it shows.</summary>
    Public Shared Sub Opens(Of T As Form)(ByVal item As ToolStripItem)
        StartTests.OnScreen(Of T)(Sub() item.PerformClick(),
            Sub(s)
                Assert.True(s.Visible)
                ' Ends the modal loop also of the screens that hide themselves instead of closing.
                s.DialogResult = DialogResult.Cancel
            End Sub)
    End Sub

    ''' <summary>
    ''' Menu item property names and screen class names differ, so each row pairs them, and HTR200TC
    ''' and TEMPERATURESEM180xTC both lead to TTC_HTC.
    ''' </summary>
    <Theory>
    <InlineData("VALNOTRA1605TC", "VALNOTRA1605TC")>
    <InlineData("VALNOTRA1605TH", "VALNOTRA1605_TH")>
    <InlineData("DM650VI", "DM650VI")>
    <InlineData("DM645LP", "DM645LP")>
    <InlineData("AdvancedSetupToolStripMenuItem1", "VALNOTRA1600VI_AVA")>
    <InlineData("VALNOTRA1720ToolStripMenuItem", "VALNOTRA1720T")>
    <InlineData("VALNOTRA1600B", "VALNOTRA1600B")>
    <InlineData("VALNOTRA1630_2", "VALNOTRA1630")>
    <InlineData("VALNOTRA710_1", "VALNOTRA710")>
    <InlineData("VALNOTRA206TC", "VALNOTRA206TC")>
    <InlineData("TEMPERATUREToolStripMenuItem1", "TTR_HTR")>
    <InlineData("TEMPERTUREToolStripMenuItem", "TTR_HTR_V")>
    <InlineData("HTR200TC", "TTC_HTC")>
    <InlineData("STA206P", "STA206P")>
    <InlineData("ThermocoupleProbe", "HTC_PROBE_FRM")>
    <InlineData("VALNOTRA160_V", "VALNOTRA160V")>
    <InlineData("VALNOTRA161DP", "VALNOTRA161DP")>
    <InlineData("VALNOTRA162", "VALNOTRA162")>
    <InlineData("VALNOTRA1603I", "VALNOTRA1603I")>
    <InlineData("TEMPERATURESEM180xTC", "TTC_HTC")>
    Public Sub A_menu_item_opens_its_screen(ByVal item As String, ByVal screen As String)
        StartTests.Start()
        ' InlineData takes only constants, so the item is passed by name and fetched as a
        ' non-public instance property of Welcome; a name that isn't found makes GetProperty
        ' return Nothing and the call fails.
        Dim menuItem As ToolStripItem = GetType(Welcome).GetProperty(item, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Main)
        Try
            ' Opens is closed over the screen type found by name in Welcome's assembly under
            ' SysaRex. GetMethod without binding flags finds only public members, so Opens must
            ' stay Public, and Invoke gets Nothing because Opens is Shared.
            GetType(WelcomeTests).GetMethod("Opens").MakeGenericMethod(GetType(Welcome).Assembly.GetType("SysaRex." & screen)).Invoke(Nothing, {menuItem})
        Catch ex As Reflection.TargetInvocationException
            ' Reflection wraps whatever Opens throws, so the inner exception is rethrown to report
            ' the real assertion failure.
            Throw ex.InnerException
        End Try
    End Sub

    <Fact>
    Public Sub Quick_connect_opens_the_dialog_of_the_FTDI_name()
        Try
            ' An FTDI name such as "DIN_UNI" makes Quick Connect open a selection dialog rather
            ' than a screen, and that dialog's Advanced button must be visible.
            StartTests.OnScreen(Of VALNOTRA1600T_Selection_Dialog)(Sub() QuickConnect("DIN_UNI"), Sub(d) Assert.True(d.butAdvanced.Visible))
        Finally
            ' Detaching in Finally keeps the simulated device out of later tests even when the
            ' assertion fails.
            Detach()
        End Try
    End Sub

    <Fact>
    Public Sub Quick_connect_opens_the_screen_of_a_HID_device_and_nothing_more()
        Try
            StartTests.OnScreen(Of VALNOTRA160)(Sub() QuickConnect("HID:08A1"), Sub(s) Assert.True(s.Visible))
            ' Closed is searched by message ending, which shows that the HID connect didn't also
            ' report that no device was found.
            Assert.DoesNotContain(StartTests.Closed, Function(c) c.EndsWith("No Device Connected"))
        Finally
            Detach()
        End Try
    End Sub

    <Fact>
    Public Sub Quick_connect_with_no_device_says_so_once()
        StartTests.Start()
        ' Quick Connect must find no device here, and Welcome is re-enabled for the same reason as
        ' in QuickConnect.
        Detach()
        Main.Enabled = True
        ' Cleared so that the single-message check below counts only what this click produces.
        StartTests.Closed.Clear()
        Dim closer As Timer = StartTests.DialogCloser()
        Try
            Main.QuickSelect.PerformClick()
        Finally
            ' Stopped in Finally whether or not the click throws, so the timer's ticks don't run
            ' on into later tests.
            closer.Stop()
        End Try
        ' Single requires exactly one matching entry, so a message shown twice fails just as much
        ' as none.
        Assert.Single(StartTests.Closed, Function(c) c.EndsWith("No Device Connected"))
    End Sub

    <Fact>
    Public Sub A_selection_dialog_button_opens_the_screen_it_names()
        Try
            ' The FRQ device's dialog leads to VALNOTRA1600F_COUNTER through its Counter button,
            ' and the nested OnScreen handles that screen while the dialog is still open.
            StartTests.OnScreen(Of VALNOTRA1600F_Selection_Dialog)(Sub() QuickConnect("DIN_FRQ"),
                Sub(d) StartTests.OnScreen(Of VALNOTRA1600F_COUNTER)(Sub() d.butCounter.PerformClick(), Sub(s) Assert.True(s.Visible)))
        Finally
            Detach()
        End Try
    End Sub

    ''' <summary>
    ''' The number after "USBCON:" sets the loop device's model. With 19 the TTR_HTR screen writes,
    ''' with 24 it refuses, and the message in the second column tells which happened.
    ''' </summary>
    <Theory>
    <InlineData("USBCON:19", "Configuration Successfully Sent To Device")>
    <InlineData("USBCON:24", "Incorrect model connected, Write abandoned")>
    Public Sub A_QuickSelect_model_opens_its_screen_which_writes_only_to_its_model(ByVal device As String, ByVal message As String)
        StartTests.Start()
        Try
            ViaQuickSelect(Of TTR_HTR)(device, Customise.TTR200_MODEL & " Temperature Mode",
                Sub(s)
                    ' Write is pressed only once Pump reports the button enabled, and the test
                    ' fails if it never becomes enabled.
                    Assert.True(StartTests.Pump(Function() s.ToolStripButtonWrite.Enabled))
                    s.ToolStripButtonWrite.PerformClick()
                End Sub)
            ' Only the ending of the closed message is compared, and that ending tells a
            ' successful write from a refusal.
            Assert.Contains(StartTests.Closed, Function(c) c.EndsWith(message))
        Finally
            Detach()
        End Try
    End Sub

    <Fact>
    Public Sub Clear_system_defaults_resets_the_alert_flags()
        StartTests.Start()
        With SysaRex.My.MySettingsProperty.Settings
            .VALNOTRA210Alert = True : .DM650LPAlert = True
            ' The menu item must clear both of the flags set just above.
            Main.ClearSystemDefaultsToolStripMenuItem.PerformClick()
            Assert.False(.VALNOTRA210Alert)
            Assert.False(.DM650LPAlert)
        End With
    End Sub

    <Fact>
    Public Sub Turn_on_with_a_wrong_password_leaves_calibration_off()
        StartTests.Start()
        Customise.CALIBRATION_ON = False
        Dim messages As New List(Of String)
        ' Types a wrong password into the program's password prompt and closes the message that follows.
        Dim typist As New Timer With {.Interval = 100}
        AddHandler typist.Tick,
            Sub()
                ' ToArray takes a snapshot, because closing a form changes Application.OpenForms,
                ' and enumerating that collection while it changes throws.
                For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible).ToArray()
                    ' All walks the whole control tree, so a TextBox nested inside panels is still
                    ' found, and a form that has one is treated as the password prompt.
                    Dim box As TextBox = All(f).OfType(Of TextBox)().FirstOrDefault()
                    If box IsNot Nothing Then
                        box.Text = "VALNOTRA110"
                        ' Setting DialogResult on a modal form ends its ShowDialog with OK, as if
                        ' the password had been confirmed.
                        f.DialogResult = DialogResult.OK
                    Else
                        ' Any other modal form is treated as a message box and its private
                        ' msgbox_text is read. A form without that field adds Nothing, which then
                        ' fails the Equal below.
                        messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.GetValue(f)))
                        f.Close()
                    End If
                Next
            End Sub
        typist.Start()
        Try
            ' The timer keeps ticking while the menu item's dialogs run their modal loops, and
            ' that is how the prompt gets answered.
            Main.TurnOnToolStripMenuItem.PerformClick()
        Finally
            ' Stopped in Finally so the typist can't answer the dialogs of later tests.
            typist.Stop()
        End Try
        Assert.False(Customise.CALIBRATION_ON)
        ' Exactly one message must have been closed, and it must be "Wrong password".
        Assert.Equal({"Wrong password"}, messages)
    End Sub

    Private Shared Function All(ByVal parent As Control) As IEnumerable(Of Control)
        ' Pre-order: each child comes before its own descendants, and a control with no children
        ' adds nothing. For example, a Panel holding a TextBox yields the Panel, then the TextBox.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    <Fact>
    Public Sub Turn_off_clears_calibration()
        StartTests.Start()
        ' Set on first so the test proves that the menu item turns it off, and Finally restores
        ' off for later tests.
        Customise.CALIBRATION_ON = True
        Try
            Main.TurnOffToolStripMenuItem.PerformClick()
            Assert.False(Customise.CALIBRATION_ON)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

    ''' <summary>Opens Recovery with the loop device attached, presses one of its default buttons once the cable is
    ''' found, and reads back the configuration the device then holds.</summary>
    Private Shared Function RecoveryDefault(ByVal device As String, ByVal button As Func(Of recovery, Button)) As USB_FTDI.CONFIG_BLOCK
        ' Left at its default and filled by the read below; if the read fails, the assertion ends
        ' the function before the return.
        Dim r As USB_FTDI.CONFIG_BLOCK
        Try
            SimDevice.Attach(device)
            StartTests.OnScreen(Of recovery)(Sub() Main.Recovery.PerformClick(),
                Sub(s)
                    ' The default button is pressed only after Pump sees the label report the
                    ' cable, and the test fails if that never happens.
                    Assert.True(StartTests.Pump(Function() s.LblConfigurator.Text = "Configurator connected to USB"))
                    button(s).PerformClick()
                End Sub)
            ' Read back from the loop device before Finally detaches it.
            Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_TTx200_CONFIG("USBCON", r))
        Finally
            Detach()
        End Try
        Return r
    End Function

    <Fact>
    Public Sub Recovery_writes_the_TTR200_defaults_to_the_loop_device()
        ' The device number 19 reappears in config_output_int(1), which is checked below.
        Dim r As USB_FTDI.CONFIG_BLOCK = RecoveryDefault("USBCON:19", Function(s) s.TTR200_Default)
        Assert.StartsWith("PT100 385", r.title)
        Assert.Equal(19, r.config_output_int(1))
        Assert.Equal(850D, r.config_input_float(3))
        Assert.Equal(100D, r.fp(2))
    End Sub

    ''' <summary>The TTC200 default sends the type K table: C44 to fp(43) and its cold junction terms CJ_1 to CJ_4 to fp(44) to fp(47).</summary>
    <Fact>
    Public Sub Recovery_writes_the_TTC200_thermocouple_table_with_its_cold_junction_terms()
        Dim r As USB_FTDI.CONFIG_BLOCK = RecoveryDefault("USBCON:24", Function(s) s.TTC200_Default)
        ' The expected values come from the Type K lin table under common application data, so
        ' this file must be present for the test to pass.
        Dim lin = XDocument.Load(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SysaRex/USB Speed Link Data/USB_Link/Lin/Master_Lin/Type_K_C.xml"))
        ' fp holds Decimals, so it is converted to Double and compared to six decimal places. Val
        ' reads the XML text with a dot as the decimal point whatever the culture.
        Assert.Equal(Val(lin.Descendants("C44").First().Value), CDbl(r.fp(43)), 6)
        For i As Integer = 1 To 4
            ' For i from 1 to 4, the VALUE of CJ_i is compared with fp(44) through fp(47), to
            ' seven decimal places.
            Assert.Equal(Val(lin.Descendants("CJ_" & i).First().Element("VALUE").Value), CDbl(r.fp(43 + i)), 7)
        Next
    End Sub

    <Fact>
    Public Sub Calculator_converts_a_process_value_to_its_signal()
        StartTests.OnScreen(Of Calculators)(Sub() Main.CalculatorPVToSignalSignalToPVToolStripMenuItem.PerformClick(),
            Sub(s)
                s.ConverterPV.Value = 50
                ' Setting Value alone updates the output, with no button pressed.
                Assert.Equal("12.000", s.Output_Signal.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Temperature_converter_converts_celsius()
        StartTests.OnScreen(Of Temperature_Converter)(Sub() Main.TemperatureConverterToolStripMenuItem.PerformClick(),
            Sub(s)
                s.txtCelsius.Text = "100"
                s.butCalculate.PerformClick()
                ' 100 × 9 / 5 + 32 = 212.
                Assert.Equal("212", s.txtFahrenheit.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Thermocouple_cable_search_finds_the_type_of_the_colours()
        StartTests.OnScreen(Of Thermcouple_Cable_Search)(Sub() Main.ThermocoupleCableSearchToolStripMenuItem.PerformClick(),
            Sub(s)
                s.cboStandard.SelectedItem = "IEC 60584-3"
                s.cboSheath.SelectedItem = "Green"
                s.butSearch.PerformClick()
                ' Exactly one result may start with "Type K".
                Assert.Single(s.lstResults.Items.Cast(Of String)(), Function(x) x.StartsWith("Type K"))
            End Sub)
    End Sub

    <Fact>
    Public Sub RTD_calculator_gives_the_resistance_of_a_temperature()
        StartTests.OnScreen(Of RTD_Calc)(Sub() Main.RTDCalculatorToolStripMenuItem.PerformClick(),
            Sub(s)
                s.txtTemperature.Text = "50"
                s.butCalculate.PerformClick()
                Assert.Equal("119.397", s.txtResistance.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Volume_calculator_gives_the_volume_of_a_tank()
        StartTests.OnScreen(Of Volume_Calc)(Sub() Main.VolumeCalculatorToolStripMenuItem.PerformClick(),
            Sub(s)
                s.txtDiameter.Text = "2"
                s.txtHeight.Text = "1"
                s.butCalculate.PerformClick()
                ' π × (2 / 2)² × 1 = 3.14159…, so only the leading digits are compared.
                Assert.StartsWith("3.142", s.lblVolume.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Pressure_calculator_converts_as_it_is_typed()
        StartTests.OnScreen(Of Pressure_Converter)(Sub() Main.PressureCalculatorToolStripMenuItem.PerformClick(),
            Sub(s)
                s.txtPressureInput.Text = "1"
                ' No button is pressed, because the output follows the typed text, and only its
                ' first digits are compared.
                Assert.StartsWith("14.50", s.txtPressureOutput.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_sensor_choice_loads_its_lin_table_into_the_editor()
        StartTests.Start()
        Try
            ViaQuickSelect(Of TTC_HTC)("USBCON:24", Customise.HTC200_MODEL,
                Sub(s)
                    Assert.Equal("Type K", s.LBLtITLE.Text)
                    ' Choosing another sensor reloads the table and the title at once, from Type K
                    ' to Type J.
                    s.cboTC.SelectedIndex = 1
                    Assert.Equal("Type J", s.LBLtITLE.Text)
                End Sub)
        Finally
            Detach()
        End Try
    End Sub

End Class
