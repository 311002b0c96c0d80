' Drives the form's image feedback and its toolbar save and load. Hovering swaps READPROCESS
' between a red and a normal image, and any change in Warning's visibility starts Timer5, whose
' ticks alternate Warning's image through the shared sync flag. Save and load move configuration
' between the editor and the XML for Globals.SELECTED_MODEL.
Partial Public Class VALNOTRA206TH
    Inherits System.Windows.Forms.Form

    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.teacherreading_red
    End Sub

    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.teacherreading
    End Sub

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If (sync = True) Then
            Warning.Image = My.Resources.synchronization5_red
        Else
            Warning.Image = My.Resources.synchronization5_red_90
        End If
        ' Inverting sync after the image is chosen makes each tick show the other image, so a True
        ' start gives synchronization5_red, then synchronization5_red_90, then
        ' synchronization5_red again.
        sync = Not (sync)
    End Sub

    Private Sub Warning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Warning.VisibleChanged
        ' Interval is in milliseconds, so the warning image changes five times a second.
        Timer5.Interval = 200
        Timer5.Enabled = True

    End Sub


    Private Sub ToolStripButtonFileSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click

        txtTagNumber1.Focus()
        ' Timer1 stays off until the XML has been written, and is re-enabled only after the save
        ' call returns.
        Timer1.Enabled = False
        Refresh()
        Me.Cursor = Cursors.WaitCursor()
        txtTagNumber1.Focus()
        ' The editor is copied into the configuration first so the saved XML holds the current
        ' edits.
        write_editor_into_TX_config()
        XML_file_Handler.Save_VALNOTRA16xx_Xml(False, Globals.SELECTED_MODEL)
        Me.Cursor = Cursors.Default()
        Timer1.Enabled = True

    End Sub

    Private Sub ToolStripButtonFileLoad_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Me.Cursor = Cursors.WaitCursor()
        XML_file_Handler.get_VALNOTRA16xx_xml(False, Globals.SELECTED_MODEL)
        ' Copying into the editor follows the XML read, so the editor shows the loaded values
        ' before Set_Update runs.
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default()
        Set_Update()
    End Sub

    Private Sub Label38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label38.Click

    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
End Class
