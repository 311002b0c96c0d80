'Ground loop warning of the HART head transmitters VALNOTRA210, 210X, 310 and 310X.
Public Class VALNOTRA310GroundLoopWarning

    Private Sub ButOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOk.Click
        ' The calling form stores its product code in settings before showing this form.
        Dim productcode As String = My.Settings.groundloopwarningproductcode
        If productcode = "VALNOTRA210" Then
            My.Settings.VALNOTRA210Alert = chkDontShowAgain.Checked
        ElseIf productcode = "VALNOTRA210X" Then
            My.Settings.VALNOTRA210XAlert = chkDontShowAgain.Checked
        ElseIf productcode = "VALNOTRA310" Then
            My.Settings.VALNOTRA310Alert = chkDontShowAgain.Checked
        ElseIf productcode = "VALNOTRA310X" Then
            My.Settings.VALNOTRA310XAlert = chkDontShowAgain.Checked
        End If
        Me.Close()
    End Sub
End Class
