Public Class StartTests

    ''' <summary>Types of form that the dialog closer leaves open (the screens under test, OnScreen, and a dialog a test answers itself).</summary>
    Friend Shared ReadOnly keepTypes As New List(Of Type)
    ''' <summary>What the dialog closer closed, one line each: "type|caption|message".</summary>
    Public Shared ReadOnly Closed As New List(Of String)
    ''' <summary>When set, the next open or save file dialog is given this path and accepted (then it is cleared);
    ''' when Nothing, a file dialog is cancelled.</summary>
    Public Shared FileAnswer As String
    ''' <summary>When set, a message box is answered with the button of this result (Yes, No ...) where it has one.</summary>
    Public Shared Reply As DialogResult = DialogResult.None

    ''' <summary>The program's start: its settings file stands beside the exe, and Welcome (the main window) is shown.</summary>
    Public Shared Sub Start()
        ' The fonts of the screens earlier tests left are finalized now, while no window is drawn: libgdiplus deletes
        ' a font on the finalizer thread, and beside drawing on this one that crashed the host (a double free).
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Dim settings As String = IO.Path.Combine(Application.StartupPath, "SysaRex_settings.xml")
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SysaRex_settings.xml"), settings, True)
        If Not SysaRex.My.MyProject.Forms.Welcome.Visible Then SysaRex.My.MyProject.Forms.Welcome.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>A running timer that answers each dialog the screens open (a prompt, a warning, a message)
    ''' by closing it, as a user pressing OK would, and a file dialog with FileAnswer. The screens under test stay.</summary>
    Public Shared Function DialogCloser() As Timer
        Dim closer As New Timer With {.Interval = 300}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                        If f.Modal AndAlso f.Visible AndAlso Not keepTypes.Contains(f.GetType()) Then Answer(f)
                                    Next
                                End Sub
        closer.Start()
        Return closer
    End Function

    Private Shared Sub Answer(ByVal f As Form)
        Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Closed.Add(f.GetType().Name & "|" & f.Text & "|" & If(message Is Nothing, "", CStr(message.GetValue(f))))
        Dim accept As Button = Controls(f).OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open")
        Dim replyButton As Button = Controls(f).OfType(Of Button)().FirstOrDefault(Function(b) Reply <> DialogResult.None AndAlso (b.DialogResult = Reply OrElse b.Text.Replace("&", "") = Reply.ToString()))
        If replyButton IsNot Nothing Then
            replyButton.PerformClick()
        ElseIf accept IsNot Nothing AndAlso FileAnswer IsNot Nothing Then
            Dim name As ComboBox = Controls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            name.Text = FileAnswer
            FileAnswer = Nothing
            accept.PerformClick()
        Else
            f.Close()
        End If
    End Sub

    Private Shared Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ''' <summary>Runs the message loop until done or the time is up.</summary>
    Public Shared Function Pump(ByVal done As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim limit As Date = Date.Now.AddMilliseconds(ms)
        Do Until done() OrElse Date.Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ''' <summary>From the start, open runs what opens a screen (a menu item's PerformClick: the screen comes up with
    ''' ShowDialog); once a T shows, act runs on it inside its modal loop, then the screen is closed. Dialogs the
    ''' screen opens meanwhile are answered by the dialog closer (see Closed, Reply, FileAnswer; Reply and FileAnswer
    ''' may be set before the call, for the prompts of the screen's Load, and are cleared after it). An exception of act
    ''' (or of the screen's handlers, through Application.ThreadException) is thrown here.</summary>
    Public Shared Sub OnScreen(Of T As Form)(ByVal open As Action, ByVal act As Action(Of T))
        OnForm(GetType(T), open, Sub(f) act(CType(f, T)))
    End Sub

    ''' <summary>OnScreen for a screen type known at run time. A screen that only hides on close is let go
    ''' afterwards, with its timers, so that it does not go on talking to the next test's device.</summary>
    Public Shared Sub OnForm(ByVal screenType As Type, ByVal open As Action, ByVal act As Action(Of Form))
        Start()
        Closed.Clear()
        Dim failure As Exception = Nothing, shown As Boolean = False, answered As Integer = 0
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(s, e) If failure Is Nothing Then failure = e.Exception
        Dim watch As New Timer With {.Interval = 200}
        AddHandler watch.Tick, Sub()
                                   Dim screen As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType() Is screenType AndAlso f.Visible)
                                   If screen Is Nothing OrElse shown Then Return
                                   ' Mono shows the screen before its Load ends: act waits for the dialogs Load opens to be answered.
                                   If Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Modal AndAlso f.Visible AndAlso Not keepTypes.Contains(f.GetType())) Then Return
                                   ' A dialog answered in this pass of the loop may still hold Load in its own modal loop: wait a tick.
                                   If Closed.Count <> answered Then answered = Closed.Count : Return
                                   shown = True
                                   watch.Stop()
                                   Try
                                       Application.DoEvents()
                                       act(screen)
                                   Catch ex As Exception
                                       failure = ex
                                   Finally
                                       screen.Close()
                                   End Try
                               End Sub
        keepTypes.Add(screenType)
        Dim closer As Timer = DialogCloser()
        ' A screen still open a minute on is let go, and the test fails with the forms that were open.
        Dim guard As New Timer With {.Interval = 60000}
        AddHandler guard.Tick, Sub()
                                   guard.Stop()
                                   Dim visible = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToArray()
                                   failure = New TimeoutException("still open after a minute: " & String.Join(", ", visible.Select(Function(f) f.GetType().Name & If(f.Modal, " (modal)", ""))))
                                   For Each f As Form In visible.Where(Function(x) x.Modal OrElse x.GetType() Is screenType)
                                       f.Dispose()
                                   Next
                               End Sub
        guard.Start()
        AddHandler Application.ThreadException, onError
        Try
            watch.Start()
            open()
        Finally
            watch.Stop()
            closer.Stop()
            guard.Stop()
            keepTypes.Remove(screenType)
            For Each hidden As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType() Is screenType).ToArray()
                hidden.Dispose()
            Next
            RemoveHandler Application.ThreadException, onError
            Reply = DialogResult.None
            FileAnswer = Nothing
        End Try
        If failure IsNot Nothing Then Throw New Exception("on " & screenType.Name & ": " & failure.Message, failure)
        Assert.True(shown, screenType.Name & " was not shown")
    End Sub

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
