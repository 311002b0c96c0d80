' The field displays' jobs from Welcome, against the simulated smart display of each screen's Quick Connect name.
Partial Public Class DisplayTests

    ''' <summary>Opens screen (a form type name) from its Welcome menu item with device attached, waits until the
    ''' screen has found the device, then runs act on it.</summary>
    Private Shared Sub OnDisplay(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal act As Action(Of Form))
        Dim t As Type = GetType(Welcome).Assembly.GetType("SysaRex." & screen)
        GetType(DisplayTests).GetMethod(NameOf(Run), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).MakeGenericMethod(t).Invoke(Nothing, {menu, device, act})
    End Sub

    Private Shared Sub Run(Of T As Form)(ByVal menu As String, ByVal device As String, ByVal act As Action(Of Form))
        SimDevice.Attach(device)
        ' A pressure display holds the area of its diaphragm (config fp 46, m²); a blank one would not load.
        If device IsNot Nothing AndAlso device.StartsWith("PRESS") Then SetDeviceFloat(53248 + 4 * 46, 0.01F)
        ' DM650PM/DM670PM ask to take the connected transducer's range: OK.
        StartTests.Reply = DialogResult.OK
        ' The ground-loop warnings of DM650LP and DM670TM are not shown (Ground_loop_warning... tests them).
        SysaRex.My.MySettings.Default.DM650LPAlert = True
        SysaRex.My.MySettings.Default.DM670TMAlert = True
        Try
            StartTests.OnScreen(Of T)(Sub() Item(SysaRex.My.MyProject.Forms.Welcome, menu).PerformClick(),
                                     Sub(s)
                                         If device IsNot Nothing Then Assert.True(StartTests.Pump(Function() Item(s, "ToolStripButtonWrite").Enabled), "device not found")
                                         act(s)
                                     End Sub)
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        Finally
            SimDevice.Attach(Nothing)
            ' The screens hide themselves on closing: the hidden modal form goes, as a user's next screen is a new one.
            For Each f As T In Application.OpenForms.OfType(Of T)().ToArray()
                f.Dispose()
            Next
        End Try
    End Sub

    ''' <summary>A control or tool strip item of the form, by its field name.</summary>
    Private Shared Function Item(ByVal owner As Object, ByVal name As String) As Object
        Return owner.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(owner)
    End Function

    Private Shared Sub Click(ByVal owner As Object, ByVal name As String)
        Item(owner, name).PerformClick()
    End Sub

    Private Shared Function DeviceFloat(ByVal address As Integer) As Single
        Return BitConverter.ToSingle(SimDevice.Memory, address)
    End Function

    Private Shared Sub SetDeviceFloat(ByVal address As Integer, ByVal value As Single)
        BitConverter.GetBytes(value).CopyTo(SimDevice.Memory, address)
    End Sub

    Public Shared ReadOnly Screens As New TheoryData(Of String, String, String, String) From {
        {"DM650HM", "DM650HM", "RH_TEMP_IND1", "SetPoint_A"},
        {"DM650LP", "DM650LP", "mA_IND1", "SetPoint"},
        {"DM650PM", "DM650PM", "PRESS_IND1", "SetPoint"},
        {"DM650RT", "DM650RT", "RT_IND1", "SetPoint"},
        {"DM650TM", "DM650TM", "TEMP_IND2", "SetPoint_A"},
        {"DM650VI", "DM650VI", "VA_IND1", "SetPoint"},
        {"DM670PM", "DM670PM", "PRESS_IND2", "SetPoint_A"},
        {"DM670TM", "DM670TM", "TEMP_IND1", "SetPoint_A"}}

    ''' <summary>Write sends the editor to the display (relay A set point at config float 4); Read brings it back.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Write_and_read_the_configuration(ByVal menu As String, ByVal screen As String, ByVal device As String, ByVal setPoint As String)
        OnDisplay(menu, screen, device,
                  Sub(s)
                      SetDeviceFloat(53484 + 16, 0)
                      Item(s, setPoint).Value = 12.5D
                      Click(s, "ToolStripButtonWrite")
                      Assert.Equal(12.5F, DeviceFloat(53484 + 16))
                      Item(s, setPoint).Value = 3D
                      Click(s, "ToolStripButtonRead")
                      Assert.Equal(12.5D, CDec(Item(s, setPoint).Value))
                  End Sub)
    End Sub

End Class
