Public Class DM650LPGroundLoopWarning

    Private Sub ButOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOk.Click
        ' A ticked box stops the warning when DM650LP opens; a cleared box turns it back on.
        ' Closing through the title bar skips this handler, so the flag does not change.
        My.Settings.DM650LPAlert = chkDontShowAgain.Checked
        Me.Close()
    End Sub

End Class
