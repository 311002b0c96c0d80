'Ground loop warning of the VALNOTRA320(X) (product code "VALNOTRA320(X)"; its setting is a String).
Public Class VALNOTRA320GroundWarning

    Private Sub ButOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOk.Click
        My.Settings.VALNOTRA320Alert = chkDontShowAgain.Checked.ToString()
        Me.Close()
    End Sub
End Class
