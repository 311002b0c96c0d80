' Serialises the DM650RT configuration held in DM600_config, smart_display_tag_manifest and two
' form-level values into one indented XML document rooted at DataSet. Save_DM650RT_Xml either
' builds a fixed path under the common application-data folder or asks the user for a file through
' the shared save dialog on the Welcome form. It then streams every value in a fixed element order
' with an XmlTextWriter. It reads the shared configuration state but does not change it; only
' config_apppath is updated, so the next dialog opens on the last file chosen.
Imports System.Math
Imports System.IO
Partial Public Class DM650RT
    Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Writes the current configuration to XML; when quick is True the file is filename_quick plus
   ''' ".xml" in the quick folder with no prompt, otherwise the user picks the path and
   ''' filename_quick is only recorded as the MODEL/TYPE value.
   ''' </summary>
   Public Sub Save_DM650RT_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
      ' Any runtime error from here on jumps to abort, including a failed dialog, an unwritable
      ' path or an array index outside the ranges written below, so the method reports failure
      ' rather than throwing to its caller.
      On Error GoTo abort
      Dim sp As New specialfolder
      ' The timestamp is taken before the dialog is shown, so FILE_CREATED records when the save
      ' began, not when the user confirmed the file name.
      Dim dt As DateTime = DateTime.Now
      Dim doc As New System.Xml.XmlDocument()

      Dim filename As String = Customise.DM650RT_MODEL
      If quick = True Then
         ' The path is built as the common application-data folder, then Customise.Supplier_Name,
         ' then the fixed USB_Link\quick subfolder, then the caller's name with ".xml" added; for
         ' a filename_quick of "A1" the file ends in "\USB_Link\quick\A1.xml".
         filename = sp.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\quick\" + filename_quick + ".xml"
      Else
         Welcome.SaveFileDialog.Title = "Save File"
         Welcome.SaveFileDialog.InitialDirectory = sp.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\Config"

         Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
         Welcome.SaveFileDialog.FileName = config_apppath
         Welcome.SaveFileDialog.FilterIndex = 2
         Welcome.SaveFileDialog.RestoreDirectory = True
         ' Only OK continues; any other result shows a message and returns before a writer is
         ' created, so no file is touched.
         If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            filename = Welcome.SaveFileDialog.FileName
            config_apppath = Welcome.SaveFileDialog.FileName
         Else
            MessageBox.Show("File save abandoned")
            Return

         End If
      End If
      ' The constructor creates or overwrites the file at filename immediately, before any content
      ' is written.
      Dim writer As New System.Xml.XmlTextWriter(filename, System.Text.Encoding.UTF8)
      ' Passing True adds standalone="yes" to the XML declaration.
      writer.WriteStartDocument(True)
      ' Formatting is set before the first element is written, so every element below is indented
      ' two spaces per nesting level.
      writer.Formatting = System.Xml.Formatting.Indented
      writer.Indentation = 2

      'Start file for DM650RT
      writer.WriteStartElement("DataSet")
      writer.WriteStartElement("DATE")
      writer.WriteStartElement("FILE_CREATED")
      ' dt is a DateTime passed where WriteString expects text, so it is converted implicitly and
      ' its format follows the current culture.
      writer.WriteString(dt)
      writer.WriteEndElement()
      writer.WriteEndElement()
      writer.WriteStartElement("FILE")
      writer.WriteStartElement("NAME")
      ' NAME stores the full path that was written, in both quick and dialog mode.
      writer.WriteString(filename)
      writer.WriteEndElement()
      writer.WriteEndElement()
      writer.WriteStartElement("MODEL")
      writer.WriteStartElement("TYPE")
      ' TYPE receives filename_quick in both modes, so in dialog mode it holds whatever the caller
      ' passed, not the chosen file name.
      writer.WriteString(filename_quick)
      writer.WriteEndElement()
      writer.WriteEndElement()

      'Write floats
      writer.WriteStartElement("FLOATS")
      writer.WriteStartElement("FLOAT_0")
      ' FLOATS mixes two write styles: WriteValue formats numbers in XML's culture-independent
      ' form, while WriteString with a number converts it implicitly using the current culture, so
      ' under a comma-decimal culture 1.5 would appear as "1,5" in FLOAT_2 but "1.5" in FLOAT_0. A
      ' reader must accept both forms.
      writer.WriteValue(DM600_config.floats(0))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_1")
      writer.WriteValue(DM600_config.floats(1))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_2")
      ' Indices 2, 3, 4, 7, 10, 11, 12 and 15 are written with WriteString; the other FLOAT_n
      ' entries use WriteValue.
      writer.WriteString(DM600_config.floats(2))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_3")
      writer.WriteString(DM600_config.floats(3))
      writer.WriteEndElement()
      writer.WriteStartElement("FLOAT_4")

      writer.WriteString(DM600_config.floats(4))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_5")
      writer.WriteValue(DM600_config.floats(5))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_6")
      writer.WriteValue(DM600_config.floats(6))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_7")
      writer.WriteString(DM600_config.floats(7))
      writer.WriteEndElement()


      writer.WriteStartElement("FLOAT_8")
      writer.WriteValue(DM600_config.floats(8))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_9")
      writer.WriteValue(DM600_config.floats(9))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_10")
      writer.WriteString(DM600_config.floats(10))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_11")

      writer.WriteString(DM600_config.floats(11))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_12")

      writer.WriteString(DM600_config.floats(12))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_13")
      writer.WriteValue(DM600_config.floats(13))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_14")
      writer.WriteValue(DM600_config.floats(14))
      writer.WriteEndElement()

      writer.WriteStartElement("FLOAT_15")
      writer.WriteString(DM600_config.floats(15))
      writer.WriteEndElement()

      ' The seven MESSAGE_FLOAT_n entries take display_message_float indices 0 to 6 and still sit
      ' inside FLOATS.
      writer.WriteStartElement("MESSAGE_FLOAT_0")
      writer.WriteValue(DM600_config.display_message_float(0))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_FLOAT_1")
      writer.WriteValue(DM600_config.display_message_float(1))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_FLOAT_2")
      writer.WriteValue(DM600_config.display_message_float(2))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_FLOAT_3")
      writer.WriteValue(DM600_config.display_message_float(3))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_FLOAT_4")
      writer.WriteValue(DM600_config.display_message_float(4))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_FLOAT_5")
      writer.WriteValue(DM600_config.display_message_float(5))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_FLOAT_6")
      writer.WriteValue(DM600_config.display_message_float(6))
      writer.WriteEndElement()

      ' Closes FLOATS; every WriteEndElement closes the most recently opened element, so the start
      ' and end calls must stay paired for the nesting to come out right.
      writer.WriteEndElement()

      'end of floats

      'write integers to file
      writer.WriteStartElement("INTS")

      ' INTS holds int indices 0 to 15, followed by the alert, temperature, message and relay
      ' arrays, all written with WriteValue.
      writer.WriteStartElement("INT_0")
      writer.WriteValue(DM600_config.int(0))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_1")
      writer.WriteValue(DM600_config.int(1))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_2")
      writer.WriteValue(DM600_config.int(2))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_3")
      writer.WriteValue(DM600_config.int(3))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_4")
      writer.WriteValue(DM600_config.int(4))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_5")
      writer.WriteValue(DM600_config.int(5))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_6")
      writer.WriteValue(DM600_config.int(6))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_7")
      writer.WriteValue(DM600_config.int(7))
      writer.WriteEndElement()


      writer.WriteStartElement("INT_8")
      writer.WriteValue(DM600_config.int(8))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_9")
      writer.WriteValue(DM600_config.int(9))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_10")
      writer.WriteValue(DM600_config.int(10))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_11")
      writer.WriteValue(DM600_config.int(11))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_12")
      writer.WriteValue(DM600_config.int(12))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_13")
      writer.WriteValue(DM600_config.int(13))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_14")
      writer.WriteValue(DM600_config.int(14))
      writer.WriteEndElement()

      writer.WriteStartElement("INT_15")
      writer.WriteValue(DM600_config.int(15))
      writer.WriteEndElement()

      ' display_alert and display_temperature_on are written for indices 0 to 7, while
      ' display_messageA_on, display_messageB_on and display_message are written for indices 0 to
      ' 6 only.
      writer.WriteStartElement("ALERT0")
      writer.WriteValue(DM600_config.display_alert(0))
      writer.WriteEndElement()

      writer.WriteStartElement("ALERT1")
      writer.WriteValue(DM600_config.display_alert(1))
      writer.WriteEndElement()

      writer.WriteStartElement("ALERT2")
      writer.WriteValue(DM600_config.display_alert(2))
      writer.WriteEndElement()

      writer.WriteStartElement("ALERT3")
      writer.WriteValue(DM600_config.display_alert(3))
      writer.WriteEndElement()

      writer.WriteStartElement("ALERT4")
      writer.WriteValue(DM600_config.display_alert(4))
      writer.WriteEndElement()

      writer.WriteStartElement("ALERT5")
      writer.WriteValue(DM600_config.display_alert(5))
      writer.WriteEndElement()

      writer.WriteStartElement("ALERT6")
      writer.WriteValue(DM600_config.display_alert(6))
      writer.WriteEndElement()

      writer.WriteStartElement("ALERT7")
      writer.WriteValue(DM600_config.display_alert(7))
      writer.WriteEndElement()

      writer.WriteStartElement("TEMP_ON0")
      writer.WriteValue(DM600_config.display_temperature_on(0))
      writer.WriteEndElement()

      writer.WriteStartElement("TEMP_ON1")
      writer.WriteValue(DM600_config.display_temperature_on(1))
      writer.WriteEndElement()

      writer.WriteStartElement("TEMP_ON2")
      writer.WriteValue(DM600_config.display_temperature_on(2))
      writer.WriteEndElement()

      writer.WriteStartElement("TEMP_ON3")
      writer.WriteValue(DM600_config.display_temperature_on(3))
      writer.WriteEndElement()

      writer.WriteStartElement("TEMP_ON4")
      writer.WriteValue(DM600_config.display_temperature_on(4))
      writer.WriteEndElement()

      writer.WriteStartElement("TEMP_ON5")
      writer.WriteValue(DM600_config.display_temperature_on(5))
      writer.WriteEndElement()


      writer.WriteStartElement("TEMP_ON6")
      writer.WriteValue(DM600_config.display_temperature_on(6))
      writer.WriteEndElement()

      writer.WriteStartElement("TEMP_ON7")
      writer.WriteValue(DM600_config.display_temperature_on(7))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_ON0")
      writer.WriteValue(DM600_config.display_messageA_on(0))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_ON1")
      writer.WriteValue(DM600_config.display_messageA_on(1))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_ON2")
      writer.WriteValue(DM600_config.display_messageA_on(2))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_ON3")
      writer.WriteValue(DM600_config.display_messageA_on(3))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_ON4")
      writer.WriteValue(DM600_config.display_messageA_on(4))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_ON5")
      writer.WriteValue(DM600_config.display_messageA_on(5))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_ON6")
      writer.WriteValue(DM600_config.display_messageA_on(6))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGEB_ON0")
      writer.WriteValue(DM600_config.display_messageB_on(0))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGEB_ON1")
      writer.WriteValue(DM600_config.display_messageB_on(1))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGEB_ON2")
      writer.WriteValue(DM600_config.display_messageB_on(2))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGEB_ON3")
      writer.WriteValue(DM600_config.display_messageB_on(3))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGEB_ON4")
      writer.WriteValue(DM600_config.display_messageB_on(4))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGEB_ON5")
      writer.WriteValue(DM600_config.display_messageB_on(5))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGEB_ON6")
      writer.WriteValue(DM600_config.display_messageB_on(6))
      writer.WriteEndElement()


      ' Only indices 0 and 1 of relay_message_on_A are stored.
      writer.WriteStartElement("RELAY_MESSAGE_0")
      writer.WriteValue(DM600_config.relay_message_on_A(0))
      writer.WriteEndElement()

      writer.WriteStartElement("RELAY_MESSAGE_1")
      writer.WriteValue(DM600_config.relay_message_on_A(1))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_0")
      writer.WriteValue(DM600_config.display_message(0))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_1")
      writer.WriteValue(DM600_config.display_message(1))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_2")
      writer.WriteValue(DM600_config.display_message(2))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_3")
      writer.WriteValue(DM600_config.display_message(3))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_4")
      writer.WriteValue(DM600_config.display_message(4))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_5")
      writer.WriteValue(DM600_config.display_message(5))
      writer.WriteEndElement()

      writer.WriteStartElement("MESSAGE_6")
      writer.WriteValue(DM600_config.display_message(6))
      writer.WriteEndElement()
      ' end of ints
      writer.WriteEndElement()

      ' write profile to file
      writer.WriteStartElement("PROFILE")
      writer.WriteStartElement("PROFILE_TITLE")
      ' Title and units are written as text, so markup characters in them are escaped by the
      ' writer.
      writer.WriteString(DM600_config.title)
      writer.WriteEndElement()

      writer.WriteStartElement("PROFILE_UNITS")
      writer.WriteString(DM600_config.units)
      writer.WriteEndElement()

      writer.WriteStartElement("PROFILE_SIGNAL_LOW")
      writer.WriteValue(DM600_config.config_input_float(0))
      writer.WriteEndElement()

      writer.WriteStartElement("PROFILE_SIGNAL_HIGH")
      writer.WriteValue(DM600_config.config_input_float(1))
      writer.WriteEndElement()

      writer.WriteStartElement("PROFILE_PROCESS_LOW")
      writer.WriteString(DM600_config.config_input_float(2))
      writer.WriteEndElement()

      writer.WriteStartElement("PROFILE_PROCESS_HIGH")
      writer.WriteString(DM600_config.config_input_float(3))
      writer.WriteEndElement()

      writer.WriteStartElement("PROFILE_LIN_TYPE")
      ' The four config_input_byte entries, indices 0 to 3, are written as numbers under
      ' PROFILE_LIN_*.
      writer.WriteValue(DM600_config.config_input_byte(0))
      writer.WriteEndElement()

      writer.WriteStartElement("PROFILE_LIN_ORDER")
      writer.WriteValue(DM600_config.config_input_byte(1))
      writer.WriteEndElement()

      writer.WriteStartElement("PROFILE_LIN_SEGMENTS")
      writer.WriteValue(DM600_config.config_input_byte(2))
      writer.WriteEndElement()

      writer.WriteStartElement("PROFILE_LIN_INPUT_TYPE")
      writer.WriteValue(DM600_config.config_input_byte(3))
      writer.WriteEndElement()

      writer.WriteStartElement("TAG")
      ' TAG always holds two spaces; no configuration value feeds it.
      writer.WriteValue("  ")
      writer.WriteEndElement()

      ' Closes PROFILE; LIN and the CJ_PROFILE elements that follow are siblings of PROFILE under
      ' DataSet, not children of it.
      writer.WriteEndElement()
      writer.WriteStartElement("LIN")
      Dim j As Byte
      ' i is Decimal, so "C" & i produces names like "C44", and fp(i - 1) converts i to an integer
      ' index implicitly.
      Dim i As Decimal, temp1 As Decimal
      ' Runs j from 0 to 43 while i counts down from 44 to 1, so elements appear in descending
      ' order: j = 0 writes C44 from fp(43), and j = 43 writes C1 from fp(0). A reader should
      ' match on the element name, not on position.
      For j = 0 To 43
         i = 44 - j

         temp1 = DM600_config.fp(i - 1)
         writer.WriteStartElement("C" & i)


         writer.WriteValue(temp1)

         writer.WriteEndElement()
      Next j
      writer.WriteEndElement()
      ' cj profile
      writer.WriteStartElement("CJ_PROFILE_1")

      writer.WriteStartElement("CJ_1")
      ' The four cold-junction values come from fp(44) through fp(47), right after the 44 entries
      ' written to LIN, so fp must hold at least 48 elements.
      writer.WriteValue(DM600_config.fp(44))
      writer.WriteEndElement()
      writer.WriteEndElement()

      writer.WriteStartElement("CJ_PROFILE_2")

      writer.WriteStartElement("CJ_2")
      writer.WriteValue(DM600_config.fp(45))
      writer.WriteEndElement()
      writer.WriteEndElement()

      writer.WriteStartElement("CJ_PROFILE_3")

      writer.WriteStartElement("CJ_3")
      writer.WriteValue(DM600_config.fp(46))
      writer.WriteEndElement()
      writer.WriteEndElement()

      writer.WriteStartElement("CJ_PROFILE_4")

      writer.WriteStartElement("CJ_4")
      writer.WriteValue(DM600_config.fp(47))
      writer.WriteEndElement()
      writer.WriteEndElement()


      'tag profile
      writer.WriteStartElement("MANIFEST")
      writer.WriteStartElement("ID")
      ' MANIFEST copies the fields of smart_display_tag_manifest one element each, in the order a
      ' reader of this file would expect.
      writer.WriteValue(smart_display_tag_manifest.ID)
      writer.WriteEndElement()
      writer.WriteStartElement("TAG_NUMBER")
      writer.WriteValue(smart_display_tag_manifest.Tag_No)
      writer.WriteEndElement()
      writer.WriteStartElement("WEB_ADDRESS")
      writer.WriteValue(smart_display_tag_manifest.web_address)
      writer.WriteEndElement()
      writer.WriteStartElement("LOG_POINTER")
      writer.WriteValue(smart_display_tag_manifest.log_pointer)
      writer.WriteEndElement()
      writer.WriteStartElement("LOG_RATE")
      writer.WriteValue(smart_display_tag_manifest.Log_Rate)
      writer.WriteEndElement()
      writer.WriteStartElement("LOG_TYPE")
      writer.WriteValue(smart_display_tag_manifest.Log_Type)
      writer.WriteEndElement()
      writer.WriteStartElement("MODEL")
      writer.WriteValue(smart_display_tag_manifest.model)
      writer.WriteEndElement()

      writer.WriteStartElement("SENSOR")
      writer.WriteValue(smart_display_tag_manifest.sensor)
      writer.WriteEndElement()
      writer.WriteStartElement("BATTERY")
      writer.WriteValue(smart_display_tag_manifest.battery)
      writer.WriteEndElement()
      writer.WriteStartElement("DELAYED_START")
      writer.WriteValue(smart_display_tag_manifest.delayed_start)
      writer.WriteEndElement()
      writer.WriteStartElement("DELAYED_START_STATE")
      writer.WriteValue(smart_display_tag_manifest.delayed_start_state)
      writer.WriteEndElement()


      writer.WriteStartElement("LOG_FULL")
      writer.WriteValue(smart_display_tag_manifest.log_full)
      writer.WriteEndElement()

      writer.WriteStartElement("LOG_ROLLOVER")
      writer.WriteValue(smart_display_tag_manifest.Log_rollover)
      writer.WriteEndElement()

      writer.WriteStartElement("NO_LOGS")
      writer.WriteValue(smart_display_tag_manifest.no_logs)
      writer.WriteEndElement()
      writer.WriteStartElement("MAX_LOGS")
      writer.WriteValue(smart_display_tag_manifest.Max_Logs)
      writer.WriteEndElement()

      writer.WriteStartElement("LATITUDE")
      writer.WriteValue(smart_display_tag_manifest.latitude)
      writer.WriteEndElement()
      writer.WriteStartElement("LONGITUDE")
      writer.WriteValue(smart_display_tag_manifest.longitude)
      writer.WriteEndElement()
      writer.WriteStartElement("LOW_PV")
      writer.WriteValue(smart_display_tag_manifest.low_PV_range)
      writer.WriteEndElement()
      writer.WriteStartElement("HIGH_PV")
      writer.WriteValue(smart_display_tag_manifest.high_PV_range)
      writer.WriteEndElement()
      writer.WriteStartElement("MIN_PV")
      writer.WriteValue(smart_display_tag_manifest.min_PV_range)
      writer.WriteEndElement()
      writer.WriteStartElement("MAX_PV")
      writer.WriteValue(smart_display_tag_manifest.max_PV_range)
      writer.WriteEndElement()
      writer.WriteStartElement("DECIMAL_1")
      writer.WriteValue(smart_display_tag_manifest.float_1)
      writer.WriteEndElement()
      writer.WriteStartElement("PV")
      writer.WriteValue(smart_display_tag_manifest.PV)
      writer.WriteEndElement()
      writer.WriteStartElement("FILE_NO_LOGS")
      writer.WriteValue(smart_display_tag_manifest.file_No_Logs)
      writer.WriteEndElement()
      writer.WriteStartElement("INT_1")
      ' INT_1 repeats a name already used under INTS; here it holds spare_int from the manifest.
      writer.WriteValue(smart_display_tag_manifest.spare_int)
      writer.WriteEndElement()

      writer.WriteStartElement("PASS_0")
      ' The four password bytes are stored as separate numeric elements, PASS_0 to PASS_3, in byte
      ' order.
      writer.WriteValue(smart_display_tag_manifest.password_byte_0)
      writer.WriteEndElement()
      writer.WriteStartElement("PASS_1")
      writer.WriteValue(smart_display_tag_manifest.password_byte_1)
      writer.WriteEndElement()
      writer.WriteStartElement("PASS_2")
      writer.WriteValue(smart_display_tag_manifest.password_byte_2)
      writer.WriteEndElement()
      writer.WriteStartElement("PASS_3")
      writer.WriteValue(smart_display_tag_manifest.password_byte_3)
      writer.WriteEndElement()
      writer.WriteStartElement("LOG_UNIT_STRING")
      writer.WriteValue(smart_display_tag_manifest.log_unit_string)
      writer.WriteEndElement()
      writer.WriteStartElement("INT_16")
      ' INT_16 and INT_17 store the form-level device_mode and total_decimal_place values, not
      ' manifest fields, even though they sit inside MANIFEST.
      writer.WriteValue(device_mode)
      writer.WriteEndElement()
      writer.WriteStartElement("INT_17")
      writer.WriteValue(total_decimal_place)
      writer.WriteEndElement()

      ' Closes MANIFEST; the next call closes the DataSet root, and Close then flushes the writer
      ' and releases the file.
      writer.WriteEndElement()
      writer.WriteEndElement()
      writer.Close()
      ' Exit Sub keeps the success path from falling through into the error handler.
      Exit Sub
abort:
      If writer IsNot Nothing Then writer.Close()
      MessageBox.Show("Save did not work")

   End Sub
End Class
