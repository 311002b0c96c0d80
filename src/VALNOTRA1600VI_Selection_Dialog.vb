''' <summary>
''' Two buttons choose basic or advanced setup. Each closes this dialog, then calls the matching
''' Welcome menu handler with its sender and a new EventArgs.
''' </summary>
Public Class VALNOTRA1600VI_Selection_Dialog

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
        Welcome.BasicSetupToolStripMenuItem1_Click(sender, New System.EventArgs())
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
        Welcome.AdvancedSetupToolStripMenuItem1_Click(sender, New System.EventArgs())
    End Sub

End Class
