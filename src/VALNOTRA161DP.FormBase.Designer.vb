Partial Class VALNOTRA161DP
    Inherits System.Windows.Forms.Form

End Class
