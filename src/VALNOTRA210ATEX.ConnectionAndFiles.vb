' Handlers of VALNOTRA210ATEX's controls that had none, written on the pattern of the same controls on VALNOTRA210
' and VALNOTRA320ATEX.
Partial Public Class VALNOTRA210ATEX

    ''' <summary>
    ''' Looks for the ATEX configuration lead each second, as VALNOTRA320ATEX does. Once the product code in the
    ''' device's calibration block is this model's, Read and Write are enabled and, on the first tick, the user is
    ''' asked whether to read the device; a lost lead (or a possible disconnect) disables them again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Dim present As Boolean = USB_FTDI.IsDeviceConnected("ATEX_CONFIG") = 0
        If present Then
            dserial = "ATEX_CONFIG"
            CheckProductType()
            Timer1.Enabled = False
        End If
        If present AndAlso trueProduct Then
            ToolStripButtonWrite.Enabled = True
            ToolStripButtonRead.Enabled = True
            ReadLiveData.Enabled = True
            ReadLiveData.Visible = True
            ToolStripSeparator1.Visible = True
            ToolStripSeparator2.Visible = True
            Panel_USB_Connected_Data.Visible = True
            ' While the calibration panel is shown, only 3-wire can be selected.
            RadioButton2Wire.Enabled = Not PanelCal.Visible
            RadioButton4Wire.Enabled = Not PanelCal.Visible
            If Not connection Then
                If MsgBox("New device connected, read device ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Device Connected") = MsgBoxResult.No Then
                    Warning.Visible = True
                Else
                    Me.Cursor = Cursors.WaitCursor
                    ToolStripButtonRead_Click(ToolStripButtonWrite, EventArgs.Empty)
                    Me.Cursor = Cursors.Default
                End If
                connection = True
            End If
        ElseIf Not present OrElse possibleDisconnect Then
            dserial = "NO_DEVICE"
            ToolStripButtonWrite.Enabled = False
            ToolStripButtonRead.Enabled = False
            ReadLiveData.Enabled = False
            ReadLiveData.Visible = False
            ToolStripSeparator1.Visible = False
            ToolStripSeparator2.Visible = False
            connection = False
            Warning.Text = "No Device Connected"
            Panel_USB_Connected_Data.Visible = False
            USB_FTDI.Close_Port()
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        DataGridChannel.EndEdit()
        Me.ActiveControl = Nothing
        editor_to_config()
        XML_file_Handler.Save_Hart_Xml(False, Customise.VALNOTRA210X_MODEL)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        If loading Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        XML_file_Handler.get_hart_xml(False, Customise.VALNOTRA210X_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        If loading Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        XML_file_Handler.get_hart_xml(True, Customise.VALNOTRA210X_MODEL)
        config_to_editor()
        Me.Cursor = Cursors.Default
    End Sub

End Class
