''' <summary>
''' Offers a basic or advanced screen for a second model in the same way as the other selection
''' dialog. Load sets the button captions from the customised model name, and each button closes
''' this dialog before calling the corresponding welcome-form menu handler.
''' </summary>
Public Class VALNOTRA1750_Selection_Dialog

    Private Sub VALNOTRA1750_Selection_Dialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the model name is M, the captions become "M Basic" and "M Advanced".
        butBasic.Text = Customise.VALNOTRA1750_MODEL & " Basic"
        butAdvanced.Text = Customise.VALNOTRA1750_MODEL & " Advanced"

    End Sub

    Private Sub butBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBasic.Click
        Me.Close()
        ' The handlers called here carry a _1 suffix, so changing either name means changing it at
        ' both places.
        Welcome.VALNOTRA1750ToolStripMenuItem_Click_1(sender, New System.EventArgs) 'Bring Up VALNOTRA1750 Basic Screen
    End Sub

    Private Sub butAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAdvanced.Click
        Me.Close()
        Welcome.VALNOTRA1750AdvancedToolStripMenuItem_Click_1(sender, New System.EventArgs) 'Bring Up VALNOTRA1750 Advanced Screen
    End Sub
End Class
