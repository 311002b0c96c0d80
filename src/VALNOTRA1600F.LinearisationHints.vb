' Handles input A and B linearisation and K-factor settings, the 10.0 V output calibration,
' reading and resetting history, and the hover and blink effects of the toolbar icons on this
' form. Setting changes are stored in VALNOTRA1600F_DATA and passed on through
' write_VALNOTRA1600F_config_to_editor. ToolStripWarning is then made visible, and its
' VisibleChanged handler starts Timer5 blinking it. The correction-point grid is built from
' Lin_data by X_Y_Table1, checked cell by cell, and copied back into the data after accepted
' changes. Each handler that issues a Command_ call first disables Timer1 and shows a wait cursor,
' and puts both back on the exit paths shown.
Imports System.ComponentModel
Partial Public Class VALNOTRA1600F
    Inherits System.Windows.Forms.Form

    Private Sub ButtonCal10_0V_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal10_0V_1.Click
        ' Errors jump to e0, which shows a message, restores Timer1 and the cursor, and then uses
        ' Resume Next to carry on from the statement after the one that failed.
        On Error GoTo e0
        ' Timer1 stays off for the whole calibration, and every exit path below turns it back on.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The text box is compared with 9 and 11 through implicit numeric conversion, so only 9 to
        ' 11 inclusive gets through: 10.05 passes and 8.9 is rejected. Text that cannot be
        ' converted raises an error, and control goes to e0.
        If txtCalSample_1.Text < 9 Or txtCalSample_1.Text > 11 Then
            MsgBox("Cal 10.0 V out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim ftState As FT_ERRORS
        ' The entered text is passed as the calibration value together with the fixed address
        ' argument &H2E.
        ftState = Command_WRITE_ADDRESS_OUTPUT_CAL(dserial, txtCalSample_1.Text, &H2E, 1)
        If ftState <> FT_ERRORS.FT_OK Then
            MsgBox("cal 10.0 V did not work")
        End If
        ' All four calibration buttons are hidden and the sample box is cleared whether or not the
        ' write returned FT_OK.
        ButtonCal0_5mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        ButtonCal10_0V_1.Visible = False
        ButtonCal0_0V_1.Visible = False
        txtCalSample_1.Text = ""
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

e0:     MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub


    Private Sub KfactorA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KfactorA.ValueChanged
        ' While loading is True the control is being filled from data, so nothing is written back.
        If loading = True Then Exit Sub
        ToolStripWarning.Visible = True
        ' float_data(14) holds the input A K factor, and byte_data(11) switches it on or off.
        VALNOTRA1600F_DATA.float_data(14) = KfactorA.Value

        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True

    End Sub
    Private Sub Use_K_factor_A_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Use_K_factor_A.CheckedChanged
        If loading = True Then Exit Sub
        ' This one checkbox switches both channels at once: byte_data(11) for A and byte_data(21)
        ' for B get the same flag.
        If Use_K_factor_A.Checked = True Then


            VALNOTRA1600F_DATA.byte_data(11) = 1
            Label_lowA.Text = "K Factor"
            CheckBoxUserLin_A.Visible = True
            Low_labelA.Visible = False
            LabelHigh_A.Visible = False
            ProcessHigh_A.Visible = False
            ProcessLow_A.Visible = False
            SignalInHigh_A.Visible = False
            SignalInLow_A.Visible = False
            ' In K-factor mode the hidden range inputs are reset to a 0–1 signal mapped to 0–1
            ' process, so their stored values no longer matter. Setting KfactorA.Value to 1 raises
            ' KfactorA_ValueChanged when the value actually changes, which stores 1 in
            ' float_data(14).
            SignalInHigh_A.Value = 1
            SignalInLow_A.Value = 0
            ProcessLow_A.Value = 0
            ProcessHigh_A.Value = 1
            KfactorA.Visible = True
            KfactorA.Value = 1
            Label_A_1.Visible = False
            Label_A_2.Visible = False

            VALNOTRA1600F_DATA.byte_data(21) = 1
            Label_LowB.Text = "K Factor"

            Low_labelB.Visible = False
            LabelHigh_B.Visible = False
            ProcessHigh_B.Visible = False
            ProcessLow_B.Visible = False
            SignalInHigh_B.Visible = False
            SignalInLow_B.Visible = False
            SignalInHigh_B.Value = 1
            SignalInLow_B.Value = 0
            ProcessLow_B.Value = 0
            ProcessHigh_B.Value = 1
            KfactorB.Visible = True
            KfactorB.Value = 1
            Label_b_1.Visible = False
            Label_b_2.Visible = False

        Else

            ' Leaving K-factor mode hides the user linearisation panel and its checkbox, and sets
            ' both channels back to a default 0–1000 Hz signal mapped to 0–1000 process.
            VALNOTRA1600F_DATA.byte_data(11) = 0
            Panel_User_Lin_A.Visible = False
            CheckBoxUserLin_A.Visible = False
            Label_lowA.Text = "(Hz)"

            Low_labelA.Visible = True
            LabelHigh_A.Visible = True
            ProcessHigh_A.Visible = True
            ProcessLow_A.Visible = True
            SignalInHigh_A.Visible = True
            SignalInLow_A.Visible = True
            SignalInHigh_A.Value = 1000
            SignalInLow_A.Value = 0
            ProcessLow_A.Value = 0
            ProcessHigh_A.Value = 1000
            KfactorA.Visible = False
            KfactorA.Value = 1
            Label_A_1.Visible = True
            Label_A_2.Visible = True

            VALNOTRA1600F_DATA.byte_data(21) = 0
            Label_LowB.Text = "(Hz)"

            Low_labelB.Visible = True
            LabelHigh_B.Visible = True
            ProcessHigh_B.Visible = True
            ProcessLow_B.Visible = True
            SignalInHigh_B.Visible = True
            SignalInLow_B.Visible = True
            SignalInHigh_B.Value = 1000
            SignalInLow_B.Value = 0
            ProcessLow_B.Value = 0
            ProcessHigh_B.Value = 1000
            KfactorB.Visible = False
            KfactorB.Value = 1
            Label_b_1.Visible = True
            Label_b_2.Visible = True

        End If
    End Sub

    Private Sub KfactorB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KfactorB.ValueChanged
        If loading = True Then Exit Sub
        ToolStripWarning.Visible = True
        ' float_data(30) is channel B's counterpart of float_data(14) for A.
        VALNOTRA1600F_DATA.float_data(30) = KfactorB.Value

        write_VALNOTRA1600F_config_to_editor()
        ToolStripWarning.Visible = True

    End Sub
    Private Sub CheckBoxUserLin_A_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUserLin_A.CheckedChanged
        If loading = True Then Exit Sub
        ToolStripWarning.Visible = True
        ' byte_data(14) is the user-linearisation flag for input A, and the panel holding the
        ' correction grid is shown only while it is set.
        If CheckBoxUserLin_A.Checked = True Then
            VALNOTRA1600F_DATA.byte_data(14) = 1
            Panel_User_Lin_A.Visible = True
        Else
            Panel_User_Lin_A.Visible = False
            VALNOTRA1600F_DATA.byte_data(14) = 0
        End If

        ' The grid is rebuilt before the editor is updated, so X_Y_Table1 has already padded the
        ' unused points in Lin_data.
        Draw_X_Y_Grid1()
        write_VALNOTRA1600F_config_to_editor()

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from VALNOTRA1600F_DATA each time it is called, so the column widths have to be
    ''' set again after each rebuild.
    ''' </summary>
    Sub Draw_X_Y_Grid1()
        If loading = True Then Exit Sub
        Me.DataGridChannel1.DataSource = X_Y_Table1()
        Me.DataGridChannel1.Columns(0).Width = 50
        Me.DataGridChannel1.Columns(1).Width = 140
        ' Sorting by the Hz column keeps the correction points in ascending frequency order
        ' whatever order they were stored in.
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

    End Sub
    ''' <summary>
    ''' Builds the grid's table from the first byte_data(15) points in Lin_data, and as a side
    ''' effect rewrites every stored point after them.
    ''' </summary>
    Function X_Y_Table1() As DataTable


        Dim tablex As DataTable = New DataTable()
        tablex.Columns.Add("(Hz)", GetType(System.Decimal))
        tablex.Columns.Add("M Factor", GetType(System.Decimal))
        Dim lastentry As Byte
        Dim interPoint As Byte
        ' Lin_data holds interleaved pairs, with the frequency at even index 2(n-1) and the M
        ' factor at 2(n-1)+1. Point 3, for example, reads Lin_data(4) and Lin_data(5). Each value
        ' is formatted to fixed decimals and then stored in a Decimal column.
        For interPoint = 1 To VALNOTRA1600F_DATA.byte_data(15)
            tablex.Rows.Add(Format(VALNOTRA1600F_DATA.Lin_data(((interPoint - 1) * 2)), "#0.000"), Format(VALNOTRA1600F_DATA.Lin_data(1 + (interPoint - 1) * 2), "#####0.0000000"))
        Next
        'flush out rest of corrections put them to 65010
        lastentry = interPoint - 1
        Dim last_m_factor As Decimal
        last_m_factor = VALNOTRA1600F_DATA.Lin_data(1 + (lastentry - 1) * 2)
        ' With 3 points in use, points 4 to 16 get frequency 65010 and the M factor of point 3
        ' (Lin_data(5)), which keeps all 16 slots filled.
        For interPoint = lastentry + 1 To 16
            VALNOTRA1600F_DATA.Lin_data(((interPoint - 1) * 2)) = 65010
            VALNOTRA1600F_DATA.Lin_data(1 + (interPoint - 1) * 2) = last_m_factor
        Next
        Return tablex
    End Function


    Private Sub NoCorrectionPoints_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoCorrectionPoints.ValueChanged
        If loading = True Then Exit Sub
        ' Changing the count pads the data again through Draw_X_Y_Grid1, so points dropped from
        ' the end are overwritten with 65010 and the new last M factor.
        VALNOTRA1600F_DATA.byte_data(15) = NoCorrectionPoints.Value
        Draw_X_Y_Grid1()
        ToolStripWarning.Visible = True
    End Sub
    Private Sub DataGridChannel1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellContentClick
        ToolStripWarning.Visible = True
    End Sub
    Private Sub DataGridChannel1_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel1.CellValidating

        ' Column 0 is the frequency column. Setting e.Cancel keeps the user in the cell until the
        ' value is accepted.
        If e.ColumnIndex = 0 Then
            Dim pointerX As Integer = DataGridChannel1.CurrentCellAddress.Y
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            End If
            DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

            ' The 0 to 65010 range check runs only for rows after the first. The first row is
            ' checked only for being numeric.
            If pointerX > 0 Then
                Dim previuosX As Decimal = DataGridChannel1.Rows(pointerX - 1).Cells(1).Value
                Dim currentX As Decimal = e.FormattedValue

                If (e.FormattedValue > 65010 Or e.FormattedValue < 0) Then
                    MessageBox.Show("values must be withing  input signal range (0 to 65000) Hz")
                    e.Cancel = True
                    Exit Sub

                End If
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
            End If

        End If
        If e.ColumnIndex = 1 Then

            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")
                e.Cancel = True
                Exit Sub
            End If
            DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

            ' The meter factor limits are inclusive: 10.0 and 0.1 are accepted, while 10.01 and
            ' 0.09 are rejected.
            If (e.FormattedValue > 10.0 Or e.FormattedValue < 0.1) Then
                MessageBox.Show("Meter Factor must be in the range (0.1 to 10)")
                e.Cancel = True
                Exit Sub
            End If
            DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing

        End If

    End Sub


    ''' <summary>
    ''' Every accepted edit, and the grid losing focus, copies the grid back into VALNOTRA1600F_DATA, so
    ''' the data always matches what is on screen.
    ''' </summary>
    Private Sub DataGridChannel1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellValueChanged
        ' The form is repainted before the editor values are copied into VALNOTRA1600F_DATA.
        Me.Refresh()
        write_editor_into_VALNOTRA1600F_DATA()
    End Sub
    Private Sub DataGridChannel1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridChannel1.LostFocus
        Me.Refresh()
        write_editor_into_VALNOTRA1600F_DATA()
    End Sub

    Private Sub DataGridChannel1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel1.RowPostPaint

        Using b As SolidBrush = New SolidBrush(DataGridChannel1.RowHeadersDefaultCellStyle.ForeColor)
            ' Writes the 1-based row number (row index 0 shows 1) into the row header, 20 pixels
            ' right and 4 pixels down from the row's top-left corner.
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), DataGridChannel1.DefaultCellStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)

        End Using
    End Sub

    ''' <summary>
    ''' Reads the device history into VALNOTRA1600F_HISTORE_DATA. If the status is not FT_OK, or an error
    ''' is raised, the labels keep their old text and only the timer and cursor are restored.
    ''' </summary>
    Private Sub ButtonReadHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReadHistory.Click
        Dim ftStatus As FT_ERRORS
        Dim str As String
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo e0


        ' The history is read into VALNOTRA1600F_HISTORE_DATA. A status other than FT_OK skips
        ' every label update below.
        ftStatus = Command_READ_VALNOTRA1600F_HISTORY(dserial, VALNOTRA1600F_HISTORE_DATA, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then GoTo e0
        SoftwareVersion.Text = "Software version " + VALNOTRA1600F_HISTORE_DATA.software_version
        ' Elapsed time is shown as days, hours, minutes and seconds without leading zeros, for
        ' example "12 Days 3 Hours 0 mins 5 seconds".
        str = Format(VALNOTRA1600F_HISTORE_DATA.days, "########0") + " Days " + Format(VALNOTRA1600F_HISTORE_DATA.hours, "##0") + " Hours " + Format(VALNOTRA1600F_HISTORE_DATA.minutes, "##0") + " mins " + Format(VALNOTRA1600F_HISTORE_DATA.seconds, "##0") + " seconds"
        OperationalTime.Text = str

        ' The underscore-prefixed fields fill the second time counter, shown in
        ' turbineOperationalTime, using the same layout as the first.
        str = Format(VALNOTRA1600F_HISTORE_DATA._days, "########0") + " Days " + Format(VALNOTRA1600F_HISTORE_DATA._hours, "##0") + " Hours " + Format(VALNOTRA1600F_HISTORE_DATA._minutes, "##0") + " mins " + Format(VALNOTRA1600F_HISTORE_DATA._seconds, "##0") + " seconds"
        turbineOperationalTime.Text = str

        powerup.Text = "No Power ups " + Format(VALNOTRA1600F_HISTORE_DATA.power_ups, "#########0")
        DeviceLabel.Text = VALNOTRA1600F_MODEL + " Data"
        ' max_freq(0) belongs to input A and max_freq(1) to input B, each shown with three
        ' decimals.
        SensorAMaxfreq.Text = "Input A Max frequency " + Format(VALNOTRA1600F_HISTORE_DATA.max_freq(0), "######0.000") + " Hz"
        sensorBmaxFreq.Text = "Input B Max frequency " + Format(VALNOTRA1600F_HISTORE_DATA.max_freq(1), "######0.000") + " Hz"

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub


e0:     Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ButtonresetHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonresetHistory.Click
        Dim ans As String
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        TagNumber.Focus()
        ' InputBox returns an empty string when cancelled, so cancelling takes the wrong-password
        ' branch.
        ans = InputBox("Please enter your password…", " Enter Password", "")
        ' The entry is compared with a fixed string, and the match is case-sensitive.
        If ans = "Hertz" Then
            Timer1.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            TagNumber.Focus()
            Dim ftState As FT_ERRORS
            ' This call is the only device command in the reset. A status other than FT_OK is
            ' reported as a communication failure.
            ftState = Command_SELF_CAL_ADDRESS_INPUT_POINT(dserial, 0, 1)

            If ftState <> FT_ERRORS.FT_OK Then MsgBox(" Factory reset did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Wrong password")
            Timer1.Enabled = True
            ' Only the wrong-password branch calls Set_Update before the cursor is restored.
            Set_Update()
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub ToolStripButton1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.Resources.power26
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Each tick swaps between two images, so at the 200 ms interval set on hover the write
        ' icon blinks until the mouse leaves.
        If writeicon = True Then
            ToolStripButtonWrite.Image = My.Resources.Resources.download61_blue
        Else
            ToolStripButtonWrite.Image = My.Resources.Resources.download61_blue_no_arrow
        End If
        writeicon = Not writeicon
    End Sub
    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter
        ' The interval is set after enabling, and MouseLeave stops the timer and restores the
        ' plain icon.
        Timer2.Enabled = True
        Timer2.Interval = 200
    End Sub
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave
        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.Resources.download61
    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Works like Timer2: readicon flips on every tick to alternate the read button images.
        If readicon = True Then
            ToolStripButtonRead.Image = My.Resources.Resources.upload36_blue_no_arrow
        Else
            ToolStripButtonRead.Image = My.Resources.Resources.upload36
        End If
        readicon = Not readicon
    End Sub
    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter
        Timer3.Enabled = True
        Timer3.Interval = 200
    End Sub
    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.Resources.upload36
    End Sub
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' recordicon flips on every tick to alternate the two scan button images.
        If recordicon = True Then
            ToolStripButtonScan.Image = My.Resources.Resources.record8red
        Else
            ToolStripButtonScan.Image = My.Resources.Resources.record8withoutcircle
        End If
        recordicon = Not recordicon
    End Sub
    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.Resources.record8red
    End Sub
    Private Sub ToolStripButtonScan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseLeave
        ToolStripButtonScan.Image = My.Resources.Resources.record8
    End Sub
    Private Sub ButtonScreen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseEnter
        ButtonScreen.Image = My.Resources.Resources.player4_green
    End Sub

    Private Sub ButtonScreen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonScreen.MouseLeave
        ButtonScreen.Image = My.Resources.Resources.player4
    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
        ToolStripButton1WorkingSave.ForeColor = Color.Blue

    End Sub
    Private Sub ToolStripButton1WorkingSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
        ToolStripButton1WorkingSave.ForeColor = Color.Black

    End Sub
    Private Sub ToolStripButton1WorkingLoad_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
        ' The colour changes only from black to blue, so any other colour set on this button stays
        ' as it is during hover.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Blue

        Else

        End If
    End Sub

    Private Sub ToolStripButton1WorkingLoad_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
        ' Only blue is turned back to black, which undoes the hover change and leaves other
        ' colours alone.
        If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
            ToolStripButton1WorkingLoad.ForeColor = Color.Black

        Else

        End If
    End Sub
    Private Sub Help_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseEnter
        Help.Image = My.Resources.Resources.question3blue
    End Sub
    Private Sub Help_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Help.MouseLeave
        Help.Image = My.Resources.Resources.question3
    End Sub
    Private Sub READPROCESS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseEnter
        READPROCESS.Image = My.Resources.Resources.teacherreading_red
    End Sub
    Private Sub READPROCESS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles READPROCESS.MouseLeave
        READPROCESS.Image = My.Resources.Resources.teacherreading
    End Sub
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' sync flips on every tick so the warning icon swaps between two images, shown as a
        ' rotating sync symbol.
        If sync = True Then
            ToolStripWarning.Image = My.Resources.Resources.synchronization5_red
        Else
            ToolStripWarning.Image = My.Resources.Resources.synchronization5_red_90
        End If
        sync = Not sync
    End Sub
    Private Sub ToolStripWarning_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripWarning.VisibleChanged
        ' VisibleChanged fires when the warning is shown or hidden, and either change starts the
        ' blink timer.
        Timer5.Interval = 200
        Timer5.Enabled = True
    End Sub
    Private Sub ToolStripButtonFileSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseEnter
        ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1_blue
    End Sub
    Private Sub ToolStripButtonFileSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.MouseLeave
        ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
    End Sub

End Class
