Public Class StartTests

    <Fact>
    Public Sub Welcome_loads_the_settings_and_shows_them()
        Dim main As New Welcome()
        main.Show()
        Application.DoEvents()
        Assert.Equal("SysaRex 1.0.0.0", main.Text)
        Assert.Equal("SysaRex", Customise.Supplier_Name)
        Assert.True(Customise.TTR200_ON)
        Assert.Equal("VALNOTRA1600T", main.VALNOTRA1600T.Text)
        Assert.True(main.QuickSelect.Visible)
        main.Close()
    End Sub

End Class
