' The jobs of the VALNOTRA1600B/T/T_PRO/VI/VI_AVA screens, from Welcome's
' menu items against the simulated DIN devices (SimDevice, SYSAREX_DEVICE names of Quick Connect).
Partial Public Class DinTests

    ''' <summary>Screen class, Welcome menu item, device (Quick Connect name), tag box, device address of the tag.</summary>
    Private Shared ReadOnly din As New Dictionary(Of String, String()) From {
        {"VALNOTRA1600B", {"VALNOTRA1600B", "DIN_BRG", "txtTagNumber1", CStr(&H1028)}},
        {"VALNOTRA1600T", {"TemperatureConditionerToolStripMenuItem", "DIN_UNI", "txtTagNumber1", CStr(&H1028)}},
        {"VALNOTRA1600T_PRO", {"ProcessSignalConditionerToolStripMenuItem", "DIN_UNI", "txtTagNumber1", CStr(&H1028)}},
        {"VALNOTRA1600VI", {"BasicSetupToolStripMenuItem1", "DIN_VI", "txtTagNumber1", CStr(&H1028)}},
        {"VALNOTRA1600VI_AVA", {"AdvancedSetupToolStripMenuItem1", "DIN_VI", "txtTagNumber1", CStr(&H1028)}}}

    ''' <summary>The screens of the block-protocol conditioners (configuration at E000/1000).</summary>
    Public Shared Function BlockScreens() As IEnumerable(Of Object())
        Return din.Keys.Select(Function(k) New Object() {k})
    End Function

    ''' <summary>A control (or toolstrip item) of the screen by its field name.</summary>
    Friend Shared Function Ctl(ByVal screen As Form, ByVal name As String) As Object
        Return screen.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or
                                            Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase).GetValue(screen)
    End Function

    Friend Shared Sub Click(ByVal screen As Form, ByVal name As String)
        Dim c As Object = Ctl(screen, name)
        c.PerformClick()
    End Sub

    ''' <summary>Attaches the screen's device, opens the screen from its Welcome menu item and, once the
    ''' device is seen (Write enabled), runs act on it; the device is detached after.</summary>
    Friend Shared Sub OnDin(ByVal name As String, ByVal act As Action(Of Form))
        SimDevice.Attach(din(name)(1))
        Try
            Dim menu As ToolStripMenuItem = CType(Ctl(SysaRex.My.MyProject.Forms.Welcome, din(name)(0)), ToolStripMenuItem)
            Dim open As Action = Sub() menu.PerformClick()
            Dim ready As Action(Of Form) = Sub(s)
                                               Assert.True(StartTests.Pump(Function() CType(Ctl(s, "ToolStripButtonWrite"), ToolStripItem).Enabled))
                                               act(s)
                                           End Sub
            Dim onScreen = GetType(StartTests).GetMethod("OnScreen").MakeGenericMethod(GetType(Welcome).Assembly.GetType("SysaRex." & name))
            Try
                onScreen.Invoke(Nothing, {open, ready})
            Catch ex As Reflection.TargetInvocationException
                Throw ex.InnerException
            End Try
        Finally
            SimDevice.Attach(Nothing)
        End Try
    End Sub

    Private Shared Function DeviceText(ByVal at As Integer, ByVal n As Integer) As String
        Return Text.Encoding.ASCII.GetString(SimDevice.Memory, at, n).Trim()
    End Function

    <Theory>
    <MemberData(NameOf(BlockScreens))>
    Public Sub Write_sends_the_tag_to_the_device_and_read_brings_it_back(ByVal name As String)
        Dim tagAt As Integer = CInt(din(name)(3))
        OnDin(name, Sub(s)
                        Dim tag As TextBox = CType(Ctl(s, din(name)(2)), TextBox)
                        tag.Text = "FT101"
                        Click(s, "ToolStripButtonWrite")
                        Assert.Equal("FT101", DeviceText(tagAt, 5))
                        tag.Text = "OTHER"
                        Click(s, "ToolStripButtonRead")
                        Assert.Equal("FT101", tag.Text.Trim())
                    End Sub)
    End Sub

    <Theory>
    <MemberData(NameOf(BlockScreens))>
    Public Sub File_save_writes_the_configuration_and_load_brings_it_back(ByVal name As String)
        Dim file As String = "/tmp/dintests_" & name & ".xml"
        IO.File.Delete(file)
        OnDin(name, Sub(s)
                        Dim tag As TextBox = CType(Ctl(s, din(name)(2)), TextBox)
                        tag.Text = "PT202"
                        StartTests.FileAnswer = file
                        Click(s, "ToolStripButtonFileSave")
                        Assert.Contains("PT202", IO.File.ReadAllText(file))
                        tag.Text = "OTHER"
                        StartTests.FileAnswer = file
                        Click(s, "ToolStripButtonFileLoad")
                        Assert.Equal("PT202", tag.Text.Trim())
                    End Sub)
    End Sub

    <Fact>
    Public Sub VI_current_calibration_mode_and_20mA_point_reach_the_device_and_read_back()
        Customise.CALIBRATION_ON = True
        Try
            OnDin("VALNOTRA1600VI", Sub(s)
                                        Click(s, "Calibration")
                                        Click(s, "ButtonCalCurrent_1")
                                        Assert.Equal(4, SimDevice.Memory(&HE000 + 214))
                                        Click(s, "ButtonCal20mAIn_1")
                                        Click(s, "cmdReadCal")
                                        Assert.InRange(Val(CType(Ctl(s, "txt20mACal_1"), TextBox).Text), 18.5, 21.5)
                                    End Sub)
        Finally
            Customise.CALIBRATION_ON = False
        End Try
    End Sub

End Class
