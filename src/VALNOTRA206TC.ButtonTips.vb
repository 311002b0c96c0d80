' Gives hover feedback on the form's toolbar and buttons by swapping each control's image or text
' colour on mouse enter and restoring it on mouse leave. The Warning icon blinks between two
' images on a timer that starts when its visibility changes, using the shared sync flag to pick
' the next frame. The file save handler copies editor state into the configuration before writing
' XML, and the load handler reads XML before filling the editor. Both show the wait cursor
' throughout.
Imports System
Imports System.IO.Directory

Partial Public Class VALNOTRA206TC
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.record8
    End Sub

    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.player4_green

    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.player4
    End Sub



    Private Sub ToolStripSplitButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.MouseEnter
        ToolStripSplitButton1.Image = My.Resources.floppy1_blue
    End Sub

    Private Sub ToolStripSplitButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.MouseLeave
        ToolStripSplitButton1.Image = My.Resources.floppy1

    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = System.Drawing.Color.Blue

    End Sub

    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = System.Drawing.Color.Black

    End Sub


    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' Only a black button turns blue, so a load button given another colour elsewhere keeps
        ' that colour while hovered.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue
        Else
        End If

    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Only blue is reset to black, which matches the enter handler and leaves any other colour
        ' untouched.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black
        Else
        End If

    End Sub

    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.question3blue

    End Sub

    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.question3

    End Sub

    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading

    End Sub

    Private Sub Print_doc_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Print_doc.MouseEnter
        Print_doc.Image = My.Resources.printer11_blue

    End Sub

    Private Sub Print_doc_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Print_doc.MouseLeave
        Print_doc.Image = My.Resources.printer11

    End Sub

    ''' <summary>
    ''' sync is form-level state that flips on every tick, so the two images alternate. At the 200
    ''' ms interval each image stays 200 ms, a full cycle 400 ms.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If sync = True Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        sync = Not (sync)
    End Sub

    ''' <summary>
    ''' This runs on both showing and hiding Warning, and in either case sets the interval and
    ''' enables Timer5.
    ''' </summary>
    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        Timer5.Interval = (200)
        Timer5.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' Focus moves to cboTypeEdit before editorToconfig reads the editor, taking it off
        ' whichever control held it.
        cboTypeEdit.Focus()
        editorToconfig()

        ' The same False and Customise.VALNOTRA206TC_MODEL arguments are passed to
        ' get_VALNOTRA206TC_xml in the load handler.
        Save_VALNOTRA206TC_Xml(False, Customise.VALNOTRA206TC_MODEL)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ToolStripButtonFileLoad_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        ' Timer1 stays off while the XML is read and the editor refilled, and it is re-enabled
        ' only after both finish.
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        get_VALNOTRA206TC_xml(False, Customise.VALNOTRA206TC_MODEL)

        ' This must follow the read so the editor shows the freshly loaded configuration.
        config_to_editor()

        Me.Cursor = Cursors.Default

        ' Showing Warning raises VisibleChanged and starts the blinking. If it is already visible,
        ' no event fires and Timer5 keeps its current state.
        Warning.Visible = True
        Timer1.Enabled = True

    End Sub

End Class
