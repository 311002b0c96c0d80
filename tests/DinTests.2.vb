' Jobs of the DIN-rail screens VALNOTRA1603x, 1605x, 1610, 1620, 1630, 1633, 1636 and VALNOTRA1400VI, each from
' Welcome's menu item against the simulated device Quick Connect routes to the screen.
Partial Public Class DinTests

    ''' <summary>Opens screen (a class name) through Welcome's menu item with device attached and runs act on it
    ''' once the screen has found the device (its Write button enabled). The ground-loop warning of the
    ''' VALNOTRA1605 screens is left off unless warn (OnScreen would act while it is open in Load).</summary>
    Private Shared Sub OnDin(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal act As Action(Of Form), Optional ByVal warn As Boolean = False)
        With SysaRex.My.MySettings.Default
            .VALNOTRA1605PAlert = Not warn : .VALNOTRA1605TCAlert = Not warn : .VALNOTRA1605THAlert = Not warn
        End With
        SimDevice.Attach(device)
        Try
            Dim t As Type = GetType(Welcome).Assembly.GetType("SysaRex." & screen)
            Dim item As ToolStripMenuItem = Member(Of ToolStripMenuItem)(SysaRex.My.MyProject.Forms.Welcome, menu)
            Dim onScreen = GetType(StartTests).GetMethod("OnScreen").MakeGenericMethod(t)
            Dim ready As Action(Of Form) = Sub(f)
                                               If device IsNot Nothing Then Assert.True(StartTests.Pump(Function() Member(Of ToolStripButton)(f, "ToolStripButtonWrite").Enabled), "device not found")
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

    ''' <summary>A control, menu item or other member of a screen, by name.</summary>
    Private Shared Function Member(Of T)(ByVal owner As Object, ByVal name As String) As T
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Dim p = owner.GetType().GetProperty(name, flags)
        Return CType(If(p IsNot Nothing, p.GetValue(owner), owner.GetType().GetField(name, flags).GetValue(owner)), T)
    End Function

    ''' <summary>What the simulated unit holds where the screen writes the value: a field of the 16xx loop
    ''' configuration, or the float at a block address ("&amp;HE260").</summary>
    Private Shared Function Held(ByVal device As String, ByVal where As String) As Double
        If where.StartsWith("&H") Then Return BitConverter.ToSingle(SimDevice.Memory, CInt(where))
        Dim c As USB_FTDI.CONFIG_DATA
        Assert.Equal(stuff.FT_ERRORS.FT_OK, USB_FTDI.Command_READ_VALNOTRA16X0_CONFIG(device.Split(":"c)(0), c))
        Return CDbl(GetType(USB_FTDI.CONFIG_DATA).GetField(where).GetValue(c))
    End Function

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
                  Dim wanted As Decimal = Math.Round((box.Minimum + box.Maximum) / 2 + 1)
                  box.Value = wanted
                  Member(Of ToolStripButton)(f, "ToolStripButtonWrite").PerformClick()
                  Assert.Equal(CDbl(wanted), Held(device, where), 2)
                  box.Value = box.Minimum
                  Member(Of ToolStripButton)(f, "ToolStripButtonRead").PerformClick()
                  Assert.Equal(wanted, box.Value)
              End Sub)
    End Sub

End Class
