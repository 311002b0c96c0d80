' Gives hover feedback to the form's toolbar buttons by swapping their images or text colors. The
' write and read buttons blink while hovered: MouseEnter enables a 200 ms timer, each Tick swaps
' between two images and flips a Boolean flag (writeicon, readicon), and MouseLeave stops the
' timer and restores the resting image. The warning icon animates the same way from Timer5, using
' the sync flag. The other buttons swap a fixed image or color on enter and leave.
Imports System.IO.IsolatedStorage
Imports System.Management
Imports System.Threading
Imports System.Drawing.Color
Imports SysaRex.Form2
Imports SysaRex.GlobalMembersForm1

Partial Public Class VALNOTRA162
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Swapping first and flipping writeicon after means the next tick shows the other frame, so at
    ''' 200 ms a full blink cycle takes 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' The first tick comes one interval after enabling, so the hover image stays unchanged for
        ' up to 200 ms.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        ' Disabling before restoring the image means no later tick can replace the resting image.
        ' writeicon keeps its value, so the next hover may start on either frame.
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61
    End Sub
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' One of the two frames, upload36, is also the resting image, so the read button blinks
        ' between its normal look and the blue image.
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.upload36
        End If
        readicon = Not readicon
    End Sub
    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub
    ''' <summary>
    ''' Timer4 is not enabled in this file. When it runs, it blinks the scan button between the red
    ''' record image and the image without the circle.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub
    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ' Scan hover shows one fixed red image instead of starting a timer.
        ToolStripButtonScan.Image = My.Resources.record8red
    End Sub
    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub
    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green
    End Sub
    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ' The save and load buttons show hover by text color instead of an image.
        ToolStripButton1WorkingSave.ForeColor = Blue
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Black
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Only Black becomes Blue, and leaving only turns Blue back to Black, so a load button
        ' given any other color keeps it through hover.
        If ToolStripButton1WorkingLoad.ForeColor = Black Then
            ToolStripButton1WorkingLoad.ForeColor = Blue
        Else

        End If
    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        If ToolStripButton1WorkingLoad.ForeColor = Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Black
        Else

        End If
    End Sub
    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue
    End Sub
    Private Sub Help_MouseLeave(sender As Object, e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3
    End Sub
    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub
    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub
    ''' <summary>
    ''' Alternates the warning icon between two red sync images on each tick, toggling sync in the
    ''' same way as the other blink timers.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub
    ''' <summary>
    ''' VisibleChanged fires both when the icon is shown and when it is hidden. Each time, Timer5 is
    ''' re-enabled at 200 ms, so the animation runs from the first change on.
    ''' </summary>
    Private Sub Warning_VisibleChanged(sender As Object, e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ' The floppy button swaps to its blue image on enter and back to the plain image on leave.
        ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
    End Sub
    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.floppy1
    End Sub
End Class
