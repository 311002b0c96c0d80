' DM645LP and DM645TM: the screens on the simulated NFC reader (stubs/NfcReader.vb) with a DM645 tag on it.
Partial Public Class DisplayTests

    ''' <summary>Starts the simulated reader with the model's tag on it (as SYSAREX_NFC does), opens the screen from
    ''' its Welcome menu item, waits for the tag's first read and runs act; the reader is unplugged after.</summary>
    Private Shared Sub OnNfc(Of T As Form)(ByVal model As String, ByVal act As Action(Of T, Dm645Tag))
        NfcReader.Start(model)
        Try
            Dim item As ToolStripItem = If(model = "DM645LP", CType(SysaRex.My.MyProject.Forms.Welcome.DM645LP, ToolStripItem), SysaRex.My.MyProject.Forms.Welcome.DM645TM)
            StartTests.OnScreen(Of T)(Sub() item.PerformClick(),
                                      Sub(screen)
                                          Assert.True(StartTests.Pump(Function() Status(screen, "ToolStripStatusLinked") = "Device detected" AndAlso Shown(screen) <> ""), "tag not read")
                                          act(screen, NfcReader.Tag)
                                      End Sub)
        Finally
            NfcReader.Stop()
        End Try
    End Sub

    Private Shared Function Status(ByVal screen As Form, ByVal name As String) As String
        Return screen.Controls.OfType(Of StatusStrip)().First().Items(name).Text
    End Function

    ''' <summary>What the screen shows of the tag: DM645LP the loop current, DM645TM the tag number.</summary>
    Private Shared Function Shown(ByVal screen As Form) As String
        Return If(TypeOf screen Is DM645LP, CType(screen, DM645LP).mA_reading.Text, CType(screen, DM645TM).lblDeviceTag.Text)
    End Function

    <Theory>
    <InlineData("DM645LP")>
    <InlineData("DM645TM")>
    Public Sub DM645_reader_connects_and_the_tag_is_read_on_contact(ByVal model As String)
        Dim check As Action(Of Form, Dm645Tag) =
            Sub(screen, tag)
                Assert.Equal(NfcReader.PortName & " Connected", Status(screen, "toolStripStatusConnectionLabel"))
                Assert.Equal(NfcReader.Firmware, Status(screen, "ToolStripStatusSoftwareVersion"))
                If model = "DM645LP" Then
                    Assert.Equal(Format(CDec(tag.Single(204)), "#000.000"), Shown(screen))
                    Assert.Equal(Format(CDec(tag.Single(208)), "#000.000"), CType(screen, DM645LP).Display_PV.Text)
                Else
                    Assert.Equal("SIM-TAG-02".PadRight(24), Shown(screen))
                    Assert.Equal("1 Minutes", CType(screen, DM645TM).lblDeviceLogRate.Text)
                End If
            End Sub
        If model = "DM645LP" Then OnNfc(Of DM645LP)(model, check) Else OnNfc(Of DM645TM)(model, check)
    End Sub

End Class
