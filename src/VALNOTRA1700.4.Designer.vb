Partial Class VALNOTRA1700
    Inherits System.Windows.Forms.Form

End Class
