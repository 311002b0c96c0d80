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

    ''' <summary>Opens the screen type named through Welcome's menu item named and acts on it (StartTests.OnScreen).</summary>
    Private Shared Sub OnScreen(ByVal menu As String, ByVal screen As String, ByVal act As Action(Of Form))
        Dim open As Action = Sub() Field(Of ToolStripMenuItem)(SysaRex.My.MyProject.Forms.Welcome, menu).PerformClick()
        Try
            GetType(StartTests).GetMethod("OnScreen").MakeGenericMethod(GetType(Welcome).Assembly.GetType("SysaRex." & screen)).Invoke(Nothing, {open, act})
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>With the HID device attached, opens the screen and waits until the device has connected
    ''' (write enabled) and the first read of the configuration is done.</summary>
    Private Shared Sub OnHidScreen(ByVal screen As String, ByVal act As Action(Of Form))
        Dim s = HidScreens().Single(Function(x) x(1).Equals(screen))
        HIDDLLInterface.Attach(s(2))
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

    ''' <summary>menu item, screen, HID device, write and read buttons.</summary>
    Public Shared Function HidScreens() As IEnumerable(Of Object())
        Return {
            New Object() {"VALNOTRA160_mA", "VALNOTRA160", "HID:08A1:257", "ToolStripButtonWrite", "ToolStripButtonRead"},
            New Object() {"VALNOTRA160_V", "VALNOTRA160V", "HID:08A1:257", "ToolStripButtonWrite", "ToolStripButtonRead"},
            New Object() {"VALNOTRA160_M", "VALNOTRA160M", "HID:08A1:288", "ToolStripButtonWrite", "ToolStripButtonRead"},
            New Object() {"VALNOTRA1720ToolStripMenuItem", "VALNOTRA1720T", "HID:088F", "ButtonWrite", "ButtonRead"},
            New Object() {"VALNOTRA1720AdvancedToolStripMenuItem", "VALNOTRA1720A", "HID:088F", "Write", "Read"},
            New Object() {"VALNOTRA1750ToolStripMenuItem", "VALNOTRA1750", "HID:0866", "ToolStripButtonWrite", "ToolStripButtonRead"},
            New Object() {"VALNOTRA1750AdvancedToolStripMenuItem", "VALNOTRA1750_M", "HID:0866", "ToolStripButtonWrite", "ToolStripButtonRead"}}
    End Function

    Public Shared Function HidScreenNames() As IEnumerable(Of Object())
        Return HidScreens().Select(Function(s) New Object() {s(1)})
    End Function

    Private Shared Function Tags(ByVal form As Form) As Control()
        Return {"txtTagNumber1", "txtTagNumber2"}.Select(Function(n) form.Controls.Find(n, True).FirstOrDefault()).Where(Function(c) c IsNot Nothing).ToArray()
    End Function

    ''' <summary>Write sends the editor's tag of each channel to the device; Read brings back what the device holds.</summary>
    <Theory>
    <MemberData(NameOf(HidScreenNames))>
    Public Sub Hid_screen_writes_its_configuration_and_reads_it_back(ByVal screen As String)
        Dim s = HidScreens().Single(Function(x) x(1).Equals(screen))
        OnHidScreen(screen, Sub(form)
                                For Each tag As Control In Tags(form)
                                    tag.Text = "TAG " & tag.Name.Last()
                                Next
                                Click(form, s(3))
                                StartTests.Pump(Function() False, 1000)
                                For Each tag As Control In Tags(form)
                                    tag.Text = ""
                                Next
                                Click(form, s(4))
                                Assert.True(StartTests.Pump(Function() Tags(form).All(Function(t) t.Text.Trim() = "TAG " & t.Name.Last())), String.Join(",", Tags(form).Select(Function(t) t.Text)))
                            End Sub)
    End Sub

End Class
