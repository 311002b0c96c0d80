Partial Class VALNOTRA161DP
    Inherits System.Windows.Forms.Form

    Public WithEvents txtCal100R As System.Windows.Forms.TextBox
End Class
