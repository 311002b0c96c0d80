' Gives the form's toolbar and picture controls hover feedback: entering a control swaps its
' image, or its text colour, to a highlighted variant, and leaving restores the normal one. A
' warning indicator is animated by Timer5, whose ticks alternate two images and flip the shared
' sync flag. The warning's VisibleChanged handler sets the timer's interval and starts it.
Partial Public Class VALNOTRA1600T
    Inherits System.Windows.Forms.Form



    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter

        ' Only a black button turns blue, so a text colour set elsewhere is not overwritten by
        ' hovering; the leave handler likewise restores black only from blue.
        If Me.ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            Me.ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        End If

    End Sub


    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave

        If Me.ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            Me.ToolStripButton1WorkingLoad.ForeColor = Color.Black
        End If

    End Sub


    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Me.Help.Image = My.Resources.question3blue
    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Me.Help.Image = My.Resources.question3
    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        Me.READPROCESS.Image = My.Resources.teacherreading_red

    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        Me.READPROCESS.Image = My.Resources.teacherreading
    End Sub


    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick

        ' sync is read here and then flipped below, so the two images alternate: at the 200 ms
        ' interval each one shows for 200 ms, giving a full cycle of 400 ms.
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90

        End If
        sync = (Not (sync))

    End Sub

    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged

        ' This runs whenever visibility changes, so hiding the warning starts the timer just as
        ' showing it does.
        Timer5.Interval = 200
        Timer5.Enabled = True

    End Sub


    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        Me.ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        Me.ToolStripButtonFileSave.Image = My.Resources.floppy1

    End Sub


    Private Sub Help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.Click


    End Sub


    Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub


End Class
