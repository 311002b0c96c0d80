''' <summary>
''' Labels three model buttons from Customise on load; a click closes the dialog and runs the
''' matching handler on the default Welcome form, passing the clicked button as sender.
''' </summary>
Public Class ATEX_Config_Selection_Dialog

    Private Sub ATEX_Config_Selection_Dialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        valnotra210xButton.Text = Customise.VALNOTRA210X_MODEL
        valnotra310xButton.Text = Customise.VALNOTRA310X_MODEL
        VALNOTRA320xButton.Text = Customise.VALNOTRA320_MODEL

    End Sub

    Private Sub valnotra210xButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valnotra210xButton.Click
        ' Closing first means this dialog is already closed when the Welcome handler runs.
        Me.Close()
        ' The handler gets a new EventArgs rather than e, and the button rather than a menu item
        ' as sender.
        My.Forms.Welcome.VALNOTRA210XToolStripMenuItem_Click(sender, New System.EventArgs)
    End Sub

    Private Sub valnotra310xButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valnotra310xButton.Click
        Me.Close()
        My.Forms.Welcome.VALNOTRA310XToolStripMenuItem_Click(sender, New System.EventArgs)
    End Sub

    Private Sub VALNOTRA320xButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VALNOTRA320xButton.Click
        Me.Close()
        My.Forms.Welcome.VALNOTRA320ToolStripMenuItem_Click(sender, New System.EventArgs)
    End Sub
End Class
