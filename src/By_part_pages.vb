''' <summary>
''' Input pages by part number. DM670TM reaches it through the default instance to show the TM11
''' input page.
''' </summary>
Public Class By_part_pages
    Inherits System.Windows.Forms.Form
    Friend WithEvents tabTM11_input As New System.Windows.Forms.TabPage
End Class
