' Handlers on the DM650VI form that send the typed latitude and longitude to a device manifest,
' open web pages for looking up or viewing those coordinates, clear the device log, run a display
' test and show help for the maths option. Each device handler stops Timer1 and shows a wait
' cursor during the command, then restores both. set_display_relay sets the ranges and starting
' values of the SetPoint, HighBand and LowBand controls from device configuration. It raises the
' loading flag while it works, and ButtonDisplayTest_Click does nothing while that flag is set.
Option Explicit On

Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class DM650VI
    Inherits System.Windows.Forms.Form

    Private Sub ButtonWriteCoordianates_Click(sender As System.Object, e As System.EventArgs) Handles ButtonWriteCoordianates.Click

        ' Any runtime error, including CDec failing on text such as "1.2.3" or an empty box, jumps
        ' to L0, which restores Timer1 and the cursor.
        On Error GoTo L0
        Timer1.Enabled = False
        Cursor = Windows.Forms.Cursors.WaitCursor

        ' Text passes only if upper and lower case forms match, so digits, signs, dots and spaces
        ' pass and any letter fails, e.g. "51.5" passes but "51N" fails.
        If TextBoxLatitude.Text.ToUpper = TextBoxLatitude.Text.ToLower Then
            'good
        Else
            MessageBox.Show("Latitude contains invalid characters")
            Timer1.Enabled = True
            Cursor = Windows.Forms.Cursors.Default
            Return
        End If

        If TextBoxLongitude.Text.ToUpper = TextBoxLongitude.Text.ToLower Then
            'good
        Else
            MessageBox.Show("Longitude contains invalid characters")
            Timer1.Enabled = True
            Cursor = Windows.Forms.Cursors.Default
            Return
        End If
        ' The manifest is read before any field is set, and a failed read returns without writing
        ' anything.
        Dim ftstat = Smart_Display_comms.Command_READ_DM600_LOG_MANIFEST(dserial, 1)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Location")
            Timer1.Enabled = True
            Cursor = Windows.Forms.Cursors.Default
            Return
        End If
        ' Only latitude and longitude are set before the manifest is written back with the same
        ' device handle and index 1.
        Smart_Display_comms.smart_display_tag_manifest.latitude = CDec(TextBoxLatitude.Text)
        Smart_Display_comms.smart_display_tag_manifest.longitude = CDec(TextBoxLongitude.Text)
        ftstat = Smart_Display_comms.Command_WRITE_SMART_DISPLAY_MANIFEST(dserial, 1)
        If ftstat <> FT_ERRORS.FT_OK Then
            MsgBox("Error Setting Location")
        End If
        ' Every exit path, including the early returns and L0, re-enables Timer1 and resets the
        ' cursor.
        Timer1.Enabled = True
        Cursor = Windows.Forms.Cursors.Default
        Exit Sub
L0:

        MsgBox("Error Setting Location")
        Timer1.Enabled = True
        Cursor = Windows.Forms.Cursors.Default


        Exit Sub


    End Sub


    Private Sub LinkLabelLongLatSite_LinkClicked(sender As System.Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelLongLatSite.LinkClicked
        Process.Start("http://www.latlong.net/")
    End Sub

    Private Sub LinkLabelViewOnMaps_LinkClicked(sender As System.Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelViewOnMaps.LinkClicked
        ' The box text goes into the address unchanged, e.g. "51.5" and "-0.12" give a place path
        ' ending "51.5,-0.12".
        Process.Start("https://www.google.com/maps/place/" & TextBoxLatitude.Text & "," & TextBoxLongitude.Text)

    End Sub

    Private Sub ClearLogData_Click(sender As System.Object, e As System.EventArgs) Handles ClearLogData.Click
        Timer1.Enabled = False
        Cursor = Windows.Forms.Cursors.WaitCursor
        ' A failed clear only shows a message, and Timer1 and the cursor are restored either way.
        Dim ftstat = Smart_Display_comms.Command_CLR_DM600_log(dserial, 0)
        If ftstat = FT_ERRORS.FT_OK Then
        Else
            MsgBox("Clear log did not work")
        End If
        Timer1.Enabled = True
        Cursor = Windows.Forms.Cursors.Default
        Exit Sub
        MsgBox("Clear log did not work")
        Timer1.Enabled = True
        Cursor = Windows.Forms.Cursors.Default
        Resume Next
    End Sub

    Private Sub SetX_Y_Click(sender As System.Object, e As System.EventArgs) Handles SetX_Y.Click
        ' The help text appears only when the click leaves the option checked.
        If SetX_Y.Checked Then
            MessageBox.Show("Maths functions. The signal is converted to ( 0 to 1) scale prior to the maths function being applied.  Once applied the resulting value is then converted back to the original signal scale. Root functions always act on 0 to 1 scale.")

        End If
    End Sub
    Private Sub set_display_relay()
        ' Handlers that test loading, such as ButtonDisplayTest_Click, exit while it is True.
        loading = True
        ' With int(14) equal to 3, intTempDecPlace is 2 and the range chosen below is -9000 to
        ' 9000.
        intTempDecPlace = Smart_Display_comms.DM600_config.int(14) - 1
        Select Case Smart_Display_comms.DM600_config.int(14)
            Case 0
                min_display_value = -9900
                max_display_value = 9900
                ' This sum reduces to floats(3), e.g. floats(2)=10 and floats(3)=50 give 50.
                display_default = Smart_Display_comms.DM600_config.floats(2) + (Smart_Display_comms.DM600_config.floats(3) - Smart_Display_comms.DM600_config.floats(2))
            Case 1
                min_display_value = -900000
                max_display_value = 900000
                display_default = Smart_Display_comms.DM600_config.floats(2) + (Smart_Display_comms.DM600_config.floats(3) - Smart_Display_comms.DM600_config.floats(2))
            Case 2
                min_display_value = -90000
                max_display_value = 90000
                display_default = Smart_Display_comms.DM600_config.floats(2) + (Smart_Display_comms.DM600_config.floats(3) - Smart_Display_comms.DM600_config.floats(2))
            Case 3
                min_display_value = -9000
                max_display_value = 9000
                display_default = Smart_Display_comms.DM600_config.floats(2) + (Smart_Display_comms.DM600_config.floats(3) - Smart_Display_comms.DM600_config.floats(2))
            Case 4
                min_display_value = -900
                max_display_value = 900
                display_default = Smart_Display_comms.DM600_config.floats(2) + (Smart_Display_comms.DM600_config.floats(3) - Smart_Display_comms.DM600_config.floats(2))
            Case 5
                min_display_value = -90
                max_display_value = 90
                display_default = Smart_Display_comms.DM600_config.floats(2) + (Smart_Display_comms.DM600_config.floats(3) - Smart_Display_comms.DM600_config.floats(2))
            ' Any value of int(14) other than 0 to 5, including a negative one, gives the range -9
            ' to 9.
            Case Else
                min_display_value = -9
                max_display_value = 9
                display_default = Smart_Display_comms.DM600_config.floats(2) + (Smart_Display_comms.DM600_config.floats(3) - Smart_Display_comms.DM600_config.floats(2))
        End Select
        ' Value goes to zero before the limits change, and zero lies inside every range chosen
        ' above.
        SetPoint.Value = 0
        SetPoint.Minimum = min_display_value
        SetPoint.Maximum = max_display_value
        ' The three controls start at half, three quarters and one quarter of display_default,
        ' e.g. 50 gives 25, 37.5 and 12.5.
        SetPoint.Value = display_default * 0.5
        HighBand.Value = 0
        HighBand.Minimum = min_display_value
        HighBand.Maximum = max_display_value
        HighBand.Value = display_default * 0.75
        LowBand.Value = 0
        LowBand.Minimum = min_display_value
        LowBand.Maximum = max_display_value
        LowBand.Value = display_default * 0.25
        loading = False
    End Sub

    Private Sub ButtonDisplayTest_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDisplayTest.Click
        If loading Then Exit Sub
        ' The returned status is kept in a local and never checked, so a failed write shows no
        ' message.
        Dim myerrorstatus = Smart_Display_comms.Command_WRITE_DM6x0PM_FLOAT(dserial, 0, DM600_VAR_OFFSET.DEFAULT_BACKROUND_REGESTER, 1)

    End Sub

    ''' <summary>Device register addresses written with Command_WRITE_DM6x0PM_FLOAT.</summary>
    Enum DM600_VAR_OFFSET
        DEFAULT_BACKROUND_REGESTER = 6588
    End Enum

End Class
