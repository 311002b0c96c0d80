<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ScreenTests

    Public Shared Function Screens() As IEnumerable(Of Object())
        Return GetType(Welcome).Assembly.GetTypes().
            Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing).
            OrderBy(Function(t) t.Name).Select(Function(t) New Object() {t.Name})
    End Function

    ''' <summary>From the start (Welcome), each screen is opened as the menus open it (loading set) and shown
    ''' with no exception, its Load included; a prompt or warning it opens as a dialog is answered by closing it.</summary>
    <Theory>
    <MemberData(NameOf(Screens))>
    Public Sub Every_screen_opens_without_an_exception(ByVal name As String)
        Dim screen As Form = Nothing
        Dim failure As Exception = Nothing
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(s, e) failure = e.Exception
        AddHandler Application.ThreadException, onError
        Dim closer As Timer = StartTests.DialogCloser()
        StartTests.Start()
        Globals.loading = True
        Try
            screen = Activator.CreateInstance(GetType(Welcome).Assembly.GetType("SysaRex." & name))
            screen.Show()
            Application.DoEvents()
            Assert.Null(failure)
            Assert.False(screen.IsDisposed)
        Finally
            ' Closed as a user closes it, so its closing handlers stop its timers (Dispose alone leaves them polling
            ' where the form keeps its components); a second Welcome is not: closing it closes every open form.
            If screen IsNot Nothing AndAlso Not TypeOf screen Is Welcome Then screen.Close()
            closer.Stop()
            RemoveHandler Application.ThreadException, onError
            If screen IsNot Nothing Then screen.Dispose()
        End Try
    End Sub

End Class
