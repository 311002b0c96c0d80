Public Class ScreenTests

    Public Shared Function Screens() As IEnumerable(Of Object())
        Return GetType(Welcome).Assembly.GetTypes().
            Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing).
            OrderBy(Function(t) t.Name).Select(Function(t) New Object() {t.Name})
    End Function

    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Every_screen_opens_with_its_controls(ByVal name As String)
        Dim screen As Form = Activator.CreateInstance(GetType(Welcome).Assembly.GetType("SysaRex." & name))
        screen.Show()
        Application.DoEvents()
        Assert.True(screen.Controls.Count > 0)
        screen.Close()
    End Sub

End Class
