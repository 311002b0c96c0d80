Public Class StartTests

    ''' <summary>The program's start: its settings file stands beside the exe, and Welcome (the main window) is shown.</summary>
    Public Shared Sub Start()
        Dim settings As String = IO.Path.Combine(Application.StartupPath, "SysaRex_settings.xml")
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SysaRex_settings.xml"), settings, True)
        If Not SysaRex.My.MyProject.Forms.Welcome.Visible Then SysaRex.My.MyProject.Forms.Welcome.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>A running timer that answers each dialog the screens open (a prompt, a warning, a message)
    ''' by closing it, as a user pressing OK would.</summary>
    Public Shared Function DialogCloser() As Timer
        Dim closer As New Timer With {.Interval = 300}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                        If f.Modal Then f.Close()
                                    Next
                                End Sub
        closer.Start()
        Return closer
    End Function

    <Fact>
    Public Sub Welcome_loads_the_settings_and_shows_them()
        Start()
        Dim main As Welcome = SysaRex.My.MyProject.Forms.Welcome
        Assert.Equal("SysaRex 1.0.0.0", main.Text)
        Assert.Equal("SysaRex", Customise.Supplier_Name)
        Assert.True(Customise.TTR200_ON)
        Assert.Equal("VALNOTRA1600T", main.VALNOTRA1600T.Text)
        Assert.True(main.QuickSelect.Visible)
    End Sub

End Class
