''' <summary>
''' Lets the user choose the basic or advanced screen for one model. Both buttons are captioned with
''' the customised model name, and each one closes the dialog and then calls the matching menu
''' handler on the welcome form.
''' </summary>
Public Class VALNOTRA1720_Selection_Dialog

    Private Sub butBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBasic.Click
        Me.Close()
        ' The original sender is passed on, while the event arguments are replaced with an empty
        ' instance.
        Welcome.VALNOTRA1720ToolStripMenuItem_Click(sender, New System.EventArgs) 'Bring Up VALNOTRA1720 Screen
    End Sub

    Private Sub butAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAdvanced.Click
        Me.Close()
        Welcome.VALNOTRA1720AdvancedToolStripMenuItem_Click(sender, New System.EventArgs)
    End Sub

    Private Sub VALNOTRA1720_Selection_Dialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        butBasic.Text = Customise.VALNOTRA1720_MODEL & " Basic"
        butAdvanced.Text = Customise.VALNOTRA1720_MODEL & " Advanced"
    End Sub
End Class
