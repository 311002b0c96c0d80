''' <summary>
''' Offers three launch choices for the VALNOTRA1600F model. Each button closes this dialog first
''' and then hands off to a handler on Welcome, passing its own sender and a new EventArgs. The
''' button captions are rebuilt from VALNOTRA1600F_MODEL each time the dialog loads.
''' </summary>
Public Class VALNOTRA1600F_Selection_Dialog

    Private Sub butBasic_Click(sender As System.Object, e As System.EventArgs) Handles butBasic.Click 'Basic Form

        Me.Close()
        Welcome.VALNOTRA1600FToolStripMenuItem_Click(sender, New System.EventArgs())

    End Sub

    Private Sub butAdvanced_Click(sender As System.Object, e As System.EventArgs) Handles butAdvanced.Click 'Advanced Form

        Me.Close()

        Welcome.VALNOTRA1600FCounterModeToolStripMenuItem_Click(sender, New System.EventArgs())

    End Sub

    Private Sub butCounter_Click(sender As System.Object, e As System.EventArgs) Handles butCounter.Click 'Counter Form
        Me.Close()
        Welcome.VALNOTRA1600FCounterModeToolStripMenuItem_Click_1(sender, New System.EventArgs())
    End Sub

    Private Sub VALNOTRA1600F_Selection_Dialog_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'load form name
        butBasic.Text = VALNOTRA1600F_MODEL & " Basic"
        ' The designer text is replaced on every load, so the captions follow whatever
        ' VALNOTRA1600F_MODEL holds at that moment.
        butAdvanced.Text = VALNOTRA1600F_MODEL & " Advanced"
        butCounter.Text = VALNOTRA1600F_MODEL & " Counter"

    End Sub

End Class
