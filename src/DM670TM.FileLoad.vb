Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form

#Region " File Functions for Touchscreen"
    ''' <summary>
    ''' Reads one saved profile. When quick is True it opens the fixed-path file named by
    ''' filename_quick; otherwise the user picks a file. In both cases filename_quick is also the
    ''' TYPE value a row must carry to be loaded, so it doubles as the model check even for a file
    ''' chosen in the dialog.
    ''' </summary>
    Sub get_DM670_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Every runtime error below jumps to skip, whether from a missing table or column or a
        ' value that will not convert. Nothing is rolled back, so fields assigned before the error
        ' keep their new values while later ones keep their old values.
        On Error GoTo skip
        Dim my_xml As System.Data.DataSet
        Dim F1 As Integer
        ' Helper that resolves the common application data folder used as the root of the
        ' quick-save path.
        Dim location As New specialfolder
        my_xml = New System.Data.DataSet

        ' Byte counter for the C1 to C44 columns; 44 fits well within its range.
        Dim r As Byte

        ' The quick path joins the common app data folder, Supplier_Name, the fixed USB Speed Link
        ' Data\USB_Link\quick folder and filename_quick plus .xml. A filename_quick of X therefore
        ' gives ...\quick\X.xml.
        Dim path_quick As String = location.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        If quick = True Then
            path_quick = location.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            ' A missing quick file is treated as an unused memory slot, and the load ends before
            ' anything is read or changed.
            If System.IO.File.Exists(path_quick) Then
            Else
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            ' Reuses the dialog owned by the Welcome form, so its title, filter and starting file
            ' are set again on every call.
            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' The dialog opens at the last file picked, because the chosen name is saved back to
            ' Globals.config_apppath below.
            Welcome.LoadFileDialog.FileName = Globals.config_apppath
            ' Both filter entries are identical, so either index shows only .xml files.
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' FilterIndex is 1-based, so 2 selects the second of the two entries.
            Welcome.LoadFileDialog.FilterIndex = 2
            ' RestoreDirectory puts the process current directory back after the dialog closes, so
            ' browsing does not change where relative paths resolve.
            Welcome.LoadFileDialog.RestoreDirectory = True
            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                path_quick = Welcome.LoadFileDialog.FileName
                ' Only an OK result reaches here. The chosen path is both loaded now and kept as
                ' the starting file for the next dialog.
                Globals.config_apppath = Welcome.LoadFileDialog.FileName

            Else
                ' Cancelling leaves every configuration value untouched.
                Exit Sub
            End If
        End If

        ' With no schema given, ReadXml infers tables from the element nesting and the inferred
        ' columns hold text. Every conversion below therefore depends on that text being in the
        ' expected form.
        my_xml.ReadXml(path_quick)
        ' This only guards against a file with no tables. Tables 2 to 10 are still indexed
        ' directly, so a file with fewer than 11 tables raises an error that lands in skip.
        If my_xml.Tables.Count > 0 Then
            ' Rows are counted in table 0 but read from tables 2 to 10 by the same index F1. Each
            ' of those tables needs at least as many rows as table 0, in an order where row F1
            ' belongs to the same record throughout.
            For F1 = 0 To my_xml.Tables(0).Rows.Count - 1
                ' A row is loaded only when its TYPE equals filename_quick. If several rows match,
                ' each one overwrites the previous, so the last match wins.
                If my_xml.Tables(2).Rows(F1).Item("TYPE") = filename_quick Then


                    ' Decimals are parsed with the invariant culture, so stored text 1.5 reads as
                    ' 1.5 even where the machine locale uses a comma as decimal separator. The
                    ' sixteen columns from table 3 fill floats(0) to floats(15) in order.
                    Smart_Display_comms.DM600_config.floats(0) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("SENSOR_OFFSET"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(1) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("DISPLAY_OFFSET"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(2) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("BAR_LOW"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(3) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("BAR_HIGH"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(4) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("SETPOINT_A"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(5) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("HIGHBAND_A"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(6) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("LOWBAND_A"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(7) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("DEADBAND_A"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(8) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("SETPOINT_B"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(9) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("HIGHBAND_B"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(10) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("LOWBAND_B"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(11) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("DEADBAND_B"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(12) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("FLOAT_12"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(13) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("FLOAT_13"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(14) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("FLOAT_14"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.floats(15) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("FLOAT_15"), System.Globalization.CultureInfo.InvariantCulture)
                    ' The seven MESSAGE_FLOAT columns fill display_message_float(0) to (6) with
                    ' the same invariant-culture parsing.
                    Smart_Display_comms.DM600_config.display_message_float(0) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("MESSAGE_FLOAT_0"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(1) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("MESSAGE_FLOAT_1"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(2) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("MESSAGE_FLOAT_2"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(3) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("MESSAGE_FLOAT_3"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(4) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("MESSAGE_FLOAT_4"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(5) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("MESSAGE_FLOAT_5"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.display_message_float(6) = Convert.ToDecimal(my_xml.Tables(3).Rows(F1).Item("MESSAGE_FLOAT_6"), System.Globalization.CultureInfo.InvariantCulture)



                    ' Table 4 values are assigned straight from the row object with no explicit
                    ' conversion. They rely on the implicit conversion to each array's element
                    ' type, and a value that cannot convert raises an error and goes to skip.
                    Smart_Display_comms.DM600_config.int(0) = my_xml.Tables(4).Rows(F1).Item("SENSOR")
                    Smart_Display_comms.DM600_config.int(1) = my_xml.Tables(4).Rows(F1).Item("NO_WIRES")
                    Smart_Display_comms.DM600_config.int(2) = my_xml.Tables(4).Rows(F1).Item("UNITS")
                    Smart_Display_comms.DM600_config.int(3) = my_xml.Tables(4).Rows(F1).Item("DISPLAY_RATE")
                    Smart_Display_comms.DM600_config.int(4) = my_xml.Tables(4).Rows(F1).Item("DISPLAY_MODE")
                    Smart_Display_comms.DM600_config.int(5) = my_xml.Tables(4).Rows(F1).Item("DISPLAY_DATE")
                    Smart_Display_comms.DM600_config.int(6) = my_xml.Tables(4).Rows(F1).Item("RELAYA_ON")
                    Smart_Display_comms.DM600_config.int(7) = my_xml.Tables(4).Rows(F1).Item("RELAYA_ACTION")
                    Smart_Display_comms.DM600_config.int(8) = my_xml.Tables(4).Rows(F1).Item("RELAYA_LATCHED")
                    Smart_Display_comms.DM600_config.int(9) = my_xml.Tables(4).Rows(F1).Item("RELAYB_ON")
                    Smart_Display_comms.DM600_config.int(10) = my_xml.Tables(4).Rows(F1).Item("RELAYB_ACTION")
                    Smart_Display_comms.DM600_config.int(11) = my_xml.Tables(4).Rows(F1).Item("RELAYB_LATCHED")
                    Smart_Display_comms.DM600_config.int(12) = my_xml.Tables(4).Rows(F1).Item("NO_AVG_LOGS")
                    Smart_Display_comms.DM600_config.int(13) = my_xml.Tables(4).Rows(F1).Item("AVG_RATE")
                    Smart_Display_comms.DM600_config.int(14) = my_xml.Tables(4).Rows(F1).Item("BATTERY_ALERT")
                    Smart_Display_comms.DM600_config.int(15) = my_xml.Tables(4).Rows(F1).Item("TRIP_ALERT")

                    ' Each eight-slot array takes the columns suffixed 0 to 7 in the same order;
                    ' for example, column ALERT3 lands in display_alert(3).
                    Smart_Display_comms.DM600_config.display_alert(0) = my_xml.Tables(4).Rows(F1).Item("ALERT0")
                    Smart_Display_comms.DM600_config.display_alert(1) = my_xml.Tables(4).Rows(F1).Item("ALERT1")
                    Smart_Display_comms.DM600_config.display_alert(2) = my_xml.Tables(4).Rows(F1).Item("ALERT2")
                    Smart_Display_comms.DM600_config.display_alert(3) = my_xml.Tables(4).Rows(F1).Item("ALERT3")
                    Smart_Display_comms.DM600_config.display_alert(4) = my_xml.Tables(4).Rows(F1).Item("ALERT4")
                    Smart_Display_comms.DM600_config.display_alert(5) = my_xml.Tables(4).Rows(F1).Item("ALERT5")
                    Smart_Display_comms.DM600_config.display_alert(6) = my_xml.Tables(4).Rows(F1).Item("ALERT6")
                    Smart_Display_comms.DM600_config.display_alert(7) = my_xml.Tables(4).Rows(F1).Item("ALERT7")

                    Smart_Display_comms.DM600_config.display_temperature_on(0) = my_xml.Tables(4).Rows(F1).Item("TEMP_ON0")
                    Smart_Display_comms.DM600_config.display_temperature_on(1) = my_xml.Tables(4).Rows(F1).Item("TEMP_ON1")
                    Smart_Display_comms.DM600_config.display_temperature_on(2) = my_xml.Tables(4).Rows(F1).Item("TEMP_ON2")
                    Smart_Display_comms.DM600_config.display_temperature_on(3) = my_xml.Tables(4).Rows(F1).Item("TEMP_ON3")
                    Smart_Display_comms.DM600_config.display_temperature_on(4) = my_xml.Tables(4).Rows(F1).Item("TEMP_ON4")
                    Smart_Display_comms.DM600_config.display_temperature_on(5) = my_xml.Tables(4).Rows(F1).Item("TEMP_ON5")
                    Smart_Display_comms.DM600_config.display_temperature_on(6) = my_xml.Tables(4).Rows(F1).Item("TEMP_ON6")
                    Smart_Display_comms.DM600_config.display_temperature_on(7) = my_xml.Tables(4).Rows(F1).Item("TEMP_ON7")

                    Smart_Display_comms.DM600_config.display_messageA_on(0) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_ON0")
                    Smart_Display_comms.DM600_config.display_messageA_on(1) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_ON1")
                    Smart_Display_comms.DM600_config.display_messageA_on(2) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_ON2")
                    Smart_Display_comms.DM600_config.display_messageA_on(3) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_ON3")
                    Smart_Display_comms.DM600_config.display_messageA_on(4) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_ON4")
                    Smart_Display_comms.DM600_config.display_messageA_on(5) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_ON5")
                    Smart_Display_comms.DM600_config.display_messageA_on(6) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_ON6")
                    Smart_Display_comms.DM600_config.display_messageA_on(7) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_ON7")

                    Smart_Display_comms.DM600_config.display_messageB_on(0) = my_xml.Tables(4).Rows(F1).Item("MESSAGEB_ON0")
                    Smart_Display_comms.DM600_config.display_messageB_on(1) = my_xml.Tables(4).Rows(F1).Item("MESSAGEB_ON1")
                    Smart_Display_comms.DM600_config.display_messageB_on(2) = my_xml.Tables(4).Rows(F1).Item("MESSAGEB_ON2")
                    Smart_Display_comms.DM600_config.display_messageB_on(3) = my_xml.Tables(4).Rows(F1).Item("MESSAGEB_ON3")
                    Smart_Display_comms.DM600_config.display_messageB_on(4) = my_xml.Tables(4).Rows(F1).Item("MESSAGEB_ON4")
                    Smart_Display_comms.DM600_config.display_messageB_on(5) = my_xml.Tables(4).Rows(F1).Item("MESSAGEB_ON5")
                    Smart_Display_comms.DM600_config.display_messageB_on(6) = my_xml.Tables(4).Rows(F1).Item("MESSAGEB_ON6")
                    Smart_Display_comms.DM600_config.display_messageB_on(7) = my_xml.Tables(4).Rows(F1).Item("MESSAGEB_ON7")

                    ' Each relay has exactly two message columns, index 0 and index 1.
                    Smart_Display_comms.DM600_config.relay_message_on_A(0) = my_xml.Tables(4).Rows(F1).Item("RELAYA_MESSAGE_0")
                    Smart_Display_comms.DM600_config.relay_message_on_A(1) = my_xml.Tables(4).Rows(F1).Item("RELAYA_MESSAGE_1")
                    Smart_Display_comms.DM600_config.relay_message_on_B(0) = my_xml.Tables(4).Rows(F1).Item("RELAYB_MESSAGE_0")
                    Smart_Display_comms.DM600_config.relay_message_on_B(1) = my_xml.Tables(4).Rows(F1).Item("RELAYB_MESSAGE_1")

                    ' Only seven display messages, MESSAGE_0 to MESSAGE_6, are read here, matching
                    ' the seven MESSAGE_FLOAT values above.
                    Smart_Display_comms.DM600_config.display_message(0) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_0")
                    Smart_Display_comms.DM600_config.display_message(1) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_1")
                    Smart_Display_comms.DM600_config.display_message(2) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_2")
                    Smart_Display_comms.DM600_config.display_message(3) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_3")
                    Smart_Display_comms.DM600_config.display_message(4) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_4")
                    Smart_Display_comms.DM600_config.display_message(5) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_5")
                    Smart_Display_comms.DM600_config.display_message(6) = my_xml.Tables(4).Rows(F1).Item("MESSAGE_6")

                    ' Table 5 holds the profile: title and units text, the input range, the
                    ' linearisation settings and the tag.
                    Smart_Display_comms.DM600_config.title = my_xml.Tables(5).Rows(F1).Item("PROFILE_TITLE")
                    Smart_Display_comms.DM600_config.units = my_xml.Tables(5).Rows(F1).Item("PROFILE_UNITS")

                    ' The four range values go to config_input_float in this order: signal low,
                    ' signal high, process low, process high.
                    Smart_Display_comms.DM600_config.config_input_float(0) = Convert.ToDecimal(my_xml.Tables(5).Rows(F1).Item("PROFILE_SIGNAL_LOW"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.config_input_float(1) = Convert.ToDecimal(my_xml.Tables(5).Rows(F1).Item("PROFILE_SIGNAL_HIGH"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.config_input_float(2) = Convert.ToDecimal(my_xml.Tables(5).Rows(F1).Item("PROFILE_PROCESS_LOW"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.config_input_float(3) = Convert.ToDecimal(my_xml.Tables(5).Rows(F1).Item("PROFILE_PROCESS_HIGH"), System.Globalization.CultureInfo.InvariantCulture)


                    ' The linearisation settings fill slots 0 to 3 in this order: type, order,
                    ' segments, input type. They are converted implicitly like the table 4 values.
                    Smart_Display_comms.DM600_config.config_input_byte(0) = my_xml.Tables(5).Rows(F1).Item("PROFILE_LIN_TYPE")
                    Smart_Display_comms.DM600_config.config_input_byte(1) = my_xml.Tables(5).Rows(F1).Item("PROFILE_LIN_ORDER")
                    Smart_Display_comms.DM600_config.config_input_byte(2) = my_xml.Tables(5).Rows(F1).Item("PROFILE_LIN_SEGMENTS")
                    Smart_Display_comms.DM600_config.config_input_byte(3) = my_xml.Tables(5).Rows(F1).Item("PROFILE_LIN_INPUT_TYPE")
                    ' The tag number goes to Economy_DIN_Comms rather than DM600_config, so
                    ' loading a profile also changes that module's shared state.
                    Economy_DIN_Comms.ecodin_tag_number = my_xml.Tables(5).Rows(F1).Item("TAG")

                    ' Columns C1 to C44 shift down by one into fp(0) to fp(43): r = 1 reads C1
                    ' into fp(0), and r = 44 reads C44 into fp(43).
                    For r = 1 To 44
                        Smart_Display_comms.DM600_config.fp(r - 1) = Convert.ToDecimal(my_xml.Tables(6).Rows(F1).Item("C" & r), System.Globalization.CultureInfo.InvariantCulture)
                    Next

                    ' The four CJ values each come from their own table, 7 to 10, again at row F1.
                    ' They fill fp(44) to fp(47), directly after the C values.
                    Smart_Display_comms.DM600_config.fp(44) = Convert.ToDecimal(my_xml.Tables(7).Rows(F1).Item("CJ_1"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.fp(45) = Convert.ToDecimal(my_xml.Tables(8).Rows(F1).Item("CJ_2"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.fp(46) = Convert.ToDecimal(my_xml.Tables(9).Rows(F1).Item("CJ_3"), System.Globalization.CultureInfo.InvariantCulture)
                    Smart_Display_comms.DM600_config.fp(47) = Convert.ToDecimal(my_xml.Tables(10).Rows(F1).Item("CJ_4"), System.Globalization.CultureInfo.InvariantCulture)

                Else
                    ' Shown once for each non-matching row, so a file with three rows of another
                    ' type shows it three times. Matching rows in the same file are still loaded.
                    MessageBox.Show("Incorrect  file for this model")
                End If
            Next

        End If

        ' Ends the normal path so it does not fall through into the error handler.
        Exit Sub
skip:
        ' Reached from any runtime error after On Error. The message is the same whether the file
        ' was missing, malformed, or laid out differently from what the indexes above expect.
        MessageBox.Show("Read failed, memory may be empty")

    End Sub

#End Region

End Class
