' Loads a saved DM670PM setup from an XML file into the shared DM600_config arrays, and handles a
' few form events. The file is either a per-model "quick" file in the common application data
' folder or one the user picks in a dialog. After DataSet.ReadXml, values are pulled by table
' index and column name; each row of table 0 selects matching rows in tables 2 to 10. The
' display-mode checkbox writes DM600_config.int(4), the same slot the loader fills from
' DISPLY_MODE. Two key handlers limit which characters the message text boxes accept.
Imports System.IO
Imports System.Xml
Imports System.Management
Imports System.Globalization

Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its Checked state is the only input update_display_mode reads when setting
    ''' DM600_config.int(4).
    ''' </summary>
    Friend WithEvents AdvancedModeCheckBox As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' The quick flag picks the file source, but filename_quick is used in both cases, because
    ''' every row's TYPE must equal it before that row is loaded. Results go into DM600_config and
    ''' Economy_DIN_Comms rather than being returned.
    ''' </summary>
    Public Sub get_DM670PM_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Any runtime error below, such as a missing table, a missing column or a value
        ' Convert.ToDecimal cannot parse, jumps to peekerror. Slots assigned before the failing
        ' line keep their new values.
        On Error GoTo peekerror
        Dim sp As New specialfolder
        Dim DS1 As New DataSet
        Dim counter As Integer
        Dim filename_complete As String

        Dim i As Byte

        ' Builds "<common app data>\<supplier>\USB Speed Link
        ' Data\USB_Link\quick\<filename_quick>.xml". For example, filename_quick "DM670" gives a
        ' path ending in "quick\DM670.xml".
        filename_complete = sp.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

        If quick = True Then

            filename_complete = sp.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

            If File.Exists(filename_complete) = True Then

            Else
                ' A missing quick file is reported as empty memory, and the method returns before
                ' reading anything, so DM600_config is left unchanged.
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If

        Else
            'Load the file dialog 
            'and open an existing file 
            With Welcome.LoadFileDialog
                .Title = "Open Existing File"
                ' The dialog opens on the last file chosen, because config_apppath is stored back
                ' on OK.
                .FileName = config_apppath
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                ' FilterIndex is 1-based, so 2 selects the second entry of the filter string.
                .FilterIndex = 2
                .RestoreDirectory = True

                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    filename_complete = .FileName
                    config_apppath = .FileName
                Else
                    ' Cancelling the dialog returns without changing any configuration.
                    Exit Sub
                End If
            End With
        End If

        ' ReadXml infers one table per nested element type, so the indices 2 to 10 used below
        ' depend on the element order in the file.
        DS1.ReadXml(filename_complete)
        ' Only Tables.Count > 0 is checked here. A file with fewer than 11 tables reaches
        ' peekerror when the first missing index is used.
        If DS1.Tables.Count > 0 Then
            ' The loop runs over the row count of table 0, and the same counter indexes rows of
            ' tables 2 to 10. Each of those tables must have at least that many rows.
            For counter = 0 To DS1.Tables(0).Rows.Count - 1


                ' Only a row whose TYPE equals the model name passed in is loaded. For example, a
                ' file saved for another model fails this test and shows the message at the Else
                ' branch.
                If DS1.Tables(2).Rows(counter).Item("TYPE") = filename_quick Then


                    ' InvariantCulture makes "1.5" parse as one and a half, whatever the PC's
                    ' regional decimal separator is.
                    DM600_config.floats(0) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("MIN_BAR"), CultureInfo.InvariantCulture)
                    DM600_config.floats(1) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("MAX_BAR"), CultureInfo.InvariantCulture)
                    DM600_config.floats(2) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("MIN_PV"), CultureInfo.InvariantCulture)
                    DM600_config.floats(3) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("MAX_PV"), CultureInfo.InvariantCulture)
                    DM600_config.floats(4) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("SETPOINTA"), CultureInfo.InvariantCulture)
                    DM600_config.floats(5) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("DEADBANDA"), CultureInfo.InvariantCulture)
                    DM600_config.floats(6) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("LOWBANDA"), CultureInfo.InvariantCulture)
                    DM600_config.floats(7) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("HIGH_BANDA"), CultureInfo.InvariantCulture)
                    DM600_config.floats(8) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("SETPOINTB"), CultureInfo.InvariantCulture)
                    DM600_config.floats(9) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("DEADBANDB"), CultureInfo.InvariantCulture)
                    DM600_config.floats(10) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("LOWBANDB"), CultureInfo.InvariantCulture)
                    DM600_config.floats(11) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("HIGHBANDB"), CultureInfo.InvariantCulture)
                    DM600_config.floats(12) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("NO_AVG_LOGS"), CultureInfo.InvariantCulture)
                    DM600_config.floats(13) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("TX_LOW"), CultureInfo.InvariantCulture)
                    DM600_config.floats(14) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("TX_HIGH"), CultureInfo.InvariantCulture)
                    DM600_config.floats(15) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("PRESET"), CultureInfo.InvariantCulture)


                    ' The message floats come from the same table 3 row as the limits and
                    ' setpoints above.
                    DM600_config.display_message_float(0) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("MESSAGE_FLOAT_0"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(1) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("MESSAGE_FLOAT_1"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(2) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("MESSAGE_FLOAT_2"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(3) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("MESSAGE_FLOAT_3"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(4) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("MESSAGE_FLOAT_4"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(5) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("MESSAGE_FLOAT_5"), CultureInfo.InvariantCulture)
                    DM600_config.display_message_float(6) = Convert.ToDecimal(DS1.Tables(3).Rows(counter).Item("MESSAGE_FLOAT_6"), CultureInfo.InvariantCulture)


                    ' The integer settings are assigned straight from the row's Object values, so
                    ' each cell's text is converted implicitly. Text that is not a number raises
                    ' an error and jumps to peekerror.
                    DM600_config.int(0) = DS1.Tables(4).Rows(counter).Item("DISPLAY_VARIABLES")
                    DM600_config.int(1) = DS1.Tables(4).Rows(counter).Item("PRESET_SENSOR")
                    DM600_config.int(2) = DS1.Tables(4).Rows(counter).Item("PRESSURE_UNITS")
                    DM600_config.int(3) = DS1.Tables(4).Rows(counter).Item("DISPLAY_UPDATE_RATE")
                    ' This DISPLY_MODE slot is also written by update_display_mode when the
                    ' checkbox changes.
                    DM600_config.int(4) = DS1.Tables(4).Rows(counter).Item("DISPLY_MODE")

                    DM600_config.int(5) = DS1.Tables(4).Rows(counter).Item("TIME_STAMP")
                    DM600_config.int(6) = DS1.Tables(4).Rows(counter).Item("RELAYA_ACTION")
                    DM600_config.int(7) = DS1.Tables(4).Rows(counter).Item("RELAYB_ACTION")
                    DM600_config.int(8) = DS1.Tables(4).Rows(counter).Item("TEMP_UNITS")
                    DM600_config.int(9) = DS1.Tables(4).Rows(counter).Item("USER_CAL")

                    DM600_config.int(10) = DS1.Tables(4).Rows(counter).Item("NO_DEC_POINT")
                    DM600_config.int(11) = DS1.Tables(4).Rows(counter).Item("ALERT_FLAG")
                    DM600_config.int(12) = DS1.Tables(4).Rows(counter).Item("NULL_FLAG")
                    DM600_config.int(13) = DS1.Tables(4).Rows(counter).Item("AVG_UPDATE_RATE")
                    DM600_config.int(14) = DS1.Tables(4).Rows(counter).Item("BATT_ALERT")
                    DM600_config.int(15) = DS1.Tables(4).Rows(counter).Item("TX_MODEL")

                    DM600_config.display_alert(0) = DS1.Tables(4).Rows(counter).Item("ALERT0")
                    DM600_config.display_alert(1) = DS1.Tables(4).Rows(counter).Item("ALERT1")
                    DM600_config.display_alert(2) = DS1.Tables(4).Rows(counter).Item("ALERT2")
                    DM600_config.display_alert(3) = DS1.Tables(4).Rows(counter).Item("ALERT3")
                    DM600_config.display_alert(4) = DS1.Tables(4).Rows(counter).Item("ALERT4")
                    DM600_config.display_alert(5) = DS1.Tables(4).Rows(counter).Item("ALERT5")
                    DM600_config.display_alert(6) = DS1.Tables(4).Rows(counter).Item("ALERT6")
                    DM600_config.display_alert(7) = DS1.Tables(4).Rows(counter).Item("ALERT7")

                    DM600_config.display_temperature_on(0) = DS1.Tables(4).Rows(counter).Item("TEMP_ON0")
                    DM600_config.display_temperature_on(1) = DS1.Tables(4).Rows(counter).Item("TEMP_ON1")
                    DM600_config.display_temperature_on(2) = DS1.Tables(4).Rows(counter).Item("TEMP_ON2")
                    DM600_config.display_temperature_on(3) = DS1.Tables(4).Rows(counter).Item("TEMP_ON3")
                    DM600_config.display_temperature_on(4) = DS1.Tables(4).Rows(counter).Item("TEMP_ON4")
                    DM600_config.display_temperature_on(5) = DS1.Tables(4).Rows(counter).Item("TEMP_ON5")
                    DM600_config.display_temperature_on(6) = DS1.Tables(4).Rows(counter).Item("TEMP_ON6")
                    DM600_config.display_temperature_on(7) = DS1.Tables(4).Rows(counter).Item("TEMP_ON7")

                    DM600_config.display_messageA_on(0) = DS1.Tables(4).Rows(counter).Item("MESSAGE_ON0")
                    DM600_config.display_messageA_on(1) = DS1.Tables(4).Rows(counter).Item("MESSAGE_ON1")
                    DM600_config.display_messageA_on(2) = DS1.Tables(4).Rows(counter).Item("MESSAGE_ON2")
                    DM600_config.display_messageA_on(3) = DS1.Tables(4).Rows(counter).Item("MESSAGE_ON3")
                    DM600_config.display_messageA_on(4) = DS1.Tables(4).Rows(counter).Item("MESSAGE_ON4")
                    DM600_config.display_messageA_on(5) = DS1.Tables(4).Rows(counter).Item("MESSAGE_ON5")
                    DM600_config.display_messageA_on(6) = DS1.Tables(4).Rows(counter).Item("MESSAGE_ON6")

                    DM600_config.display_messageB_on(0) = DS1.Tables(4).Rows(counter).Item("MESSAGEB_ON0")
                    DM600_config.display_messageB_on(1) = DS1.Tables(4).Rows(counter).Item("MESSAGEB_ON1")
                    DM600_config.display_messageB_on(2) = DS1.Tables(4).Rows(counter).Item("MESSAGEB_ON2")
                    DM600_config.display_messageB_on(3) = DS1.Tables(4).Rows(counter).Item("MESSAGEB_ON3")
                    DM600_config.display_messageB_on(4) = DS1.Tables(4).Rows(counter).Item("MESSAGEB_ON4")
                    DM600_config.display_messageB_on(5) = DS1.Tables(4).Rows(counter).Item("MESSAGEB_ON5")
                    DM600_config.display_messageB_on(6) = DS1.Tables(4).Rows(counter).Item("MESSAGEB_ON6")

                    DM600_config.relay_message_on_A(0) = DS1.Tables(4).Rows(counter).Item("RELAYA_MESSAGE_0")
                    DM600_config.relay_message_on_A(1) = DS1.Tables(4).Rows(counter).Item("RELAYA_MESSAGE_1")

                    DM600_config.relay_message_on_B(0) = DS1.Tables(4).Rows(counter).Item("RELAYB_MESSAGE_0")
                    DM600_config.relay_message_on_B(1) = DS1.Tables(4).Rows(counter).Item("RELAYB_MESSAGE_1")

                    DM600_config.display_message(0) = DS1.Tables(4).Rows(counter).Item("MESSAGE_0")
                    DM600_config.display_message(1) = DS1.Tables(4).Rows(counter).Item("MESSAGE_1")
                    DM600_config.display_message(2) = DS1.Tables(4).Rows(counter).Item("MESSAGE_2")
                    DM600_config.display_message(3) = DS1.Tables(4).Rows(counter).Item("MESSAGE_3")
                    DM600_config.display_message(4) = DS1.Tables(4).Rows(counter).Item("MESSAGE_4")
                    DM600_config.display_message(5) = DS1.Tables(4).Rows(counter).Item("MESSAGE_5")
                    DM600_config.display_message(6) = DS1.Tables(4).Rows(counter).Item("MESSAGE_6")

                    ' Table 5 holds the profile: title and units as text, four decimal scaling
                    ' values, and four byte settings.
                    DM600_config.title = DS1.Tables(5).Rows(counter).Item("PROFILE_TITLE")
                    DM600_config.units = DS1.Tables(5).Rows(counter).Item("PROFILE_UNITS")
                    DM600_config.config_input_float(0) = Convert.ToDecimal(DS1.Tables(5).Rows(counter).Item("PROFILE_SIGNAL_LOW"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(1) = Convert.ToDecimal(DS1.Tables(5).Rows(counter).Item("PROFILE_SIGNAL_HIGH"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(2) = Convert.ToDecimal(DS1.Tables(5).Rows(counter).Item("PROFILE_PROCESS_LOW"), CultureInfo.InvariantCulture)
                    DM600_config.config_input_float(3) = Convert.ToDecimal(DS1.Tables(5).Rows(counter).Item("PROFILE_PROCESS_HIGH"), CultureInfo.InvariantCulture)

                    ' Assigning to a byte slot fails and goes to peekerror if the stored value is
                    ' outside 0 to 255.
                    DM600_config.config_input_byte(0) = DS1.Tables(5).Rows(counter).Item("PROFILE_LIN_TYPE")
                    DM600_config.config_input_byte(1) = DS1.Tables(5).Rows(counter).Item("PROFILE_LIN_ORDER")
                    DM600_config.config_input_byte(2) = DS1.Tables(5).Rows(counter).Item("PROFILE_LIN_SEGMENTS")
                    DM600_config.config_input_byte(3) = DS1.Tables(5).Rows(counter).Item("PROFILE_LIN_INPUT_TYPE")

                    ' The tag is written into Economy_DIN_Comms rather than DM600_config.
                    Economy_DIN_Comms.ecodin_tag_number = DS1.Tables(5).Rows(counter).Item("TAG")


                    ' Columns C1 to C44 fill fp(0) to fp(43). The name index i is one above the
                    ' array index, so C1 lands in fp(0).
                    For i = 1 To 44
                        DM600_config.fp(i - 1) = Convert.ToDecimal(DS1.Tables(6).Rows(counter).Item("C" & CStr(i)), CultureInfo.InvariantCulture)
                    Next

                    ' fp(44) to fp(47) each come from their own table, 7 to 10, read from columns
                    ' CJ_1 to CJ_4.
                    DM600_config.fp(44) = Convert.ToDecimal(DS1.Tables(7).Rows(counter).Item("CJ_1"), CultureInfo.InvariantCulture)
                    DM600_config.fp(45) = Convert.ToDecimal(DS1.Tables(8).Rows(counter).Item("CJ_2"), CultureInfo.InvariantCulture)
                    DM600_config.fp(46) = Convert.ToDecimal(DS1.Tables(9).Rows(counter).Item("CJ_3"), CultureInfo.InvariantCulture)
                    DM600_config.fp(47) = Convert.ToDecimal(DS1.Tables(10).Rows(counter).Item("CJ_4"), CultureInfo.InvariantCulture)

                Else
                    ' This is shown once for each non-matching row, and the loop carries on to the
                    ' next row.
                    MessageBox.Show("Incorrect  file for this model")
                End If

            Next
        End If
        ' Stops a successful load from falling through into the error message below.
        Exit Sub
peekerror:
        ' One message covers every error after On Error, whether it is a missing table, a missing
        ' column or a bad number.
        MessageBox.Show("Read failed, memory may be empty")
    End Sub

    ''' <summary>
    ''' Does nothing while loading is True. Otherwise it refreshes the display-mode slot and makes
    ''' ToolStripWarning visible.
    ''' </summary>
    Private Sub Disply_Temp_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs)
        If loading = False Then
            update_display_mode()
            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Maps the checkbox to DM600_config.int(4): unchecked gives 0, checked gives 1. This replaces
    ''' whatever value the loader put there.
    ''' </summary>
    Private Sub update_display_mode()
        If Me.AdvancedModeCheckBox.Checked = False Then
            DM600_config.int(4) = 0
        Else
            DM600_config.int(4) = 1
        End If
    End Sub


    ''' <summary>
    ''' Setting e.Handled to True discards a keystroke, and setting it to False lets it through.
    ''' Backspace (code 8) skips every test and keeps the default, so it is always accepted.
    ''' </summary>
    Private Sub TextBoxmessage0_KeyPress(ByVal sender As Object, ByVal e As  _
        System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage0.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            ' The range 47 to 57 covers '/' and the digits '0' to '9'.
            If (Asc(e.KeyChar) >= 47) And (Asc(e.KeyChar) <= 57) Then
                e.Handled = False
            Else
                ' ASCII 65 to 90 are the capital letters 'A' to 'Z'.
                If ((Asc(e.KeyChar) >= 65) And (Asc(e.KeyChar) <= 90)) Then
                    e.Handled = False
                Else
                    ' ASCII 97 to 122 are the small letters 'a' to 'z'.
                    If ((Asc(e.KeyChar) >= 97) And (Asc(e.KeyChar) <= 122)) Then
                        e.Handled = False
                    Else
                        ' Also let through are '-', ':', '_', '\', space, and the codes 0, 20 and
                        ' 127. For example, '!' (33) matches no test and is swallowed.
                        If ((Asc(e.KeyChar) = 45) Or (Asc(e.KeyChar) = 58) Or (Asc(e.KeyChar) = 95) Or (Asc(e.KeyChar) = 92) Or (Asc(e.KeyChar) = 0) Or (Asc(e.KeyChar) = 20) Or (Asc(e.KeyChar) = 32) Or (Asc(e.KeyChar) = 127)) Then
                            e.Handled = False
                        Else
                            ' Any other character, including most punctuation, is blocked.
                            e.Handled = True
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies exactly the same character rules to TextBoxmessage1 as the handler above applies to
    ''' TextBoxmessage0. A change to one should be made to both.
    ''' </summary>
    Private Sub TextBoxmessage1_KeyPress(ByVal sender As Object, ByVal e As  _
        System.Windows.Forms.KeyPressEventArgs) Handles TextBoxmessage1.KeyPress
        ' Backspace (code 8) keeps e.Handled False, so it always gets through.
        If Asc(e.KeyChar) <> 8 Then
            If (Asc(e.KeyChar) >= 47) And (Asc(e.KeyChar) <= 57) Then
                e.Handled = False
            Else
                If ((Asc(e.KeyChar) >= 65) And (Asc(e.KeyChar) <= 90)) Then
                    e.Handled = False
                Else
                    If ((Asc(e.KeyChar) >= 97) And (Asc(e.KeyChar) <= 122)) Then
                        e.Handled = False
                    Else
                        ' Digits, '/', letters, '-', ':', '_', '\', space and codes 0, 20 and 127
                        ' pass, and every other key is discarded.
                        If ((Asc(e.KeyChar) = 45) Or (Asc(e.KeyChar) = 58) Or (Asc(e.KeyChar) = 95) Or (Asc(e.KeyChar) = 92) Or (Asc(e.KeyChar) = 0) Or (Asc(e.KeyChar) = 20) Or (Asc(e.KeyChar) = 32) Or (Asc(e.KeyChar) = 127)) Then
                            e.Handled = False
                        Else
                            e.Handled = True
                        End If
                    End If
                End If
            End If
        End If
    End Sub

End Class
