Public Class DM670TMGroundLoopWarning

    Private Sub ButOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOk.Click
        ' A ticked box stops the warning when DM670TM opens; a cleared box turns it back on.
        ' Closing through the title bar skips this handler, so the flag does not change.
        My.Settings.DM670TMAlert = chkDontShowAgain.Checked
        Me.Close()
    End Sub

End Class
