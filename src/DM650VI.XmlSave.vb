' Writes the instrument's current configuration out as an indented UTF-8 XML file, either to a
' fixed "quick" folder path or to a path the user picks in a save dialog. Save_DM650VI_Xml reads
' from the shared DM600_config and smart_display_tag_manifest objects and turns each array slot or
' field into its own element. The elements sit under one DataSet root, in the groups DATE, FILE,
' MODEL, FLOATS, INTS, PROFILE, LIN, CJ_PROFILE_1 to 4 and MANIFEST. Any code that reads these
' files back has to use the same element names and nesting. Any runtime error is caught by a
' single On Error handler, which closes the writer and reports failure.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Xml

Partial Public Class DM650VI
   Inherits Form

   ''' <summary>
   ''' Builds the whole file in one forward pass with an XmlTextWriter, so each WriteStartElement
   ''' must be matched by a WriteEndElement in the same order. With quick True no dialog is shown,
   ''' and filename_quick sets both the file name and the MODEL/TYPE text. With quick False the user
   ''' chooses the path, and filename_quick keeps whatever the caller passed, which defaults to
   ''' Nothing.
   ''' </summary>
   Public Sub Save_DM650VI_Xml(ByVal quick As Boolean, Optional ByVal filename_quick As String = Nothing)
      ' Every failure from here on, whether a bad path, a missing folder or an out-of-range array
      ' index, jumps to err instead of propagating to the caller.
      On Error GoTo err

      Dim number As Decimal
      Dim fi As Byte
      Dim tempvalue As Decimal
      Dim myDoc As XmlDocument
      Dim filen As String
      Dim File_Date As Date
      Dim writer As XmlTextWriter
      Dim sfp As New specialfolder()
      ' The time is taken once, before the file is opened, so FILE_CREATED records when the save
      ' started.
      File_Date = DateTime.Now
      myDoc = New XmlDocument

      filen = DM650VI_MODEL
      ' Quick mode skips the dialog and leaves config_apppath untouched. The target folder has to
      ' exist already, because the writer does not create directories; a missing folder ends up in
      ' the err handler.
      If (quick) Then  'quick create a file without a dialog window

         ' For example, filename_quick "test" gives "<common app data>\<Supplier_Name>\USB Speed
         ' Link Data\USB_Link\quick\test.xml". An existing file with that name is replaced without
         ' asking.
         filen = sfp.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

      Else

         ' The dialog is a shared one owned by the Welcome form, so its settings are reset here on
         ' every call instead of relying on earlier use.
         With Welcome.SaveFileDialog
            .Title = "Save File"
            .InitialDirectory = sfp.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Config"
            .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' Filling in the last saved path lets a repeat save default to the same file.
            .FileName = config_apppath
            .FilterIndex = 2
            .RestoreDirectory = True
         End With
         ' Only an OK result goes on to write; any other result shows a message and leaves the sub
         ' before a file is opened.
         If Welcome.SaveFileDialog.ShowDialog() = DialogResult.OK Then
            'if it has i.e a file name has been returned then return = OK
            filen = Welcome.SaveFileDialog.FileName
            ' The chosen path is remembered before any XML is written, so config_apppath holds the
            ' new name even if the write below fails.
            config_apppath = Welcome.SaveFileDialog.FileName 'save the filename
         Else 'abandoned
            MessageBox.Show("File save abandoned")
            Exit Sub
         End If

      End If

      ' Opening the writer creates or truncates the file at once. From this point a failure can
      ' leave a partly written file on disk.
      writer = New XmlTextWriter(filen, System.Text.Encoding.UTF8)

      ' Passing True writes an XML declaration with standalone="yes" ahead of the root element.
      writer.WriteStartDocument(True)
      writer.Formatting = Formatting.Indented
      writer.Indentation = 2
      ' DataSet is the single root and stays open until the second-to-last WriteEndElement near
      ' the end of the method.
      writer.WriteStartElement("DataSet")
      writer.WriteStartElement("DATE")
      writer.WriteStartElement("FILE_CREATED")
      ' WriteString takes a String, so the Date is turned into text by Visual Basic's conversion
      ' rules, which follow the current culture's date and time format.
      writer.WriteString(File_Date)
      writer.WriteEndElement()

      writer.WriteEndElement()

      writer.WriteStartElement("FILE") 'file details
      writer.WriteStartElement("NAME")
      ' Stores the full path actually written, not just the bare file name.
      writer.WriteString(filen)
      writer.WriteEndElement()
      writer.WriteEndElement()

      writer.WriteStartElement("MODEL")
      writer.WriteStartElement("TYPE")
      ' In dialog mode this is the caller's optional argument, not anything taken from the chosen
      ' file name.
      writer.WriteString(filename_quick)
      writer.WriteEndElement()
      writer.WriteEndElement()

      ' FLOATS stays open through the message floats below and is closed only after
      ' MESSAGE_FLOAT_6, so those values are children of FLOATS as well.
      writer.WriteStartElement("FLOATS")   'group all floats together
      writer.WriteStartElement("FLOAT_0")
      writer.WriteValue(DM600_config.floats(0))
      writer.WriteEndElement()
      writer.WriteStartElement("FLOAT_1")
      writer.WriteValue(DM600_config.floats(1))
      writer.WriteEndElement()
      writer.WriteStartElement("FLOAT_2")
      ' Some slots use WriteString and others WriteValue. WriteString converts a non-string
      ' argument with Visual Basic's own conversion, while WriteValue formats the typed value
      ' itself, so the text for a slot depends on which call is used.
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
      'Message floats
      writer.WriteStartElement("MESSAGE_FLOAT_0")
      ' Seven message floats, indexes 0 to 6, are written with no separate wrapper element around
      ' them.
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

      ' Closes FLOATS; INTS below is a sibling under DataSet.
      writer.WriteEndElement()

      ' *****************
      writer.WriteStartElement("INTS")  'restart the numbering for INTS
      ' INTS holds more than the sixteen integers. The alert, temperature, message, relay and
      ' message-text entries that follow are all children of INTS until the WriteEndElement after
      ' MESSAGE_6.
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

      ' Alert and temperature flags cover indexes 0 to 7, while the message flag and message text
      ' arrays below cover only 0 to 6.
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

      ' The B message flags mirror the A flags above, index for index, under MESSAGEB_ON names.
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

      writer.WriteStartElement("RELAY_MESSAGE_0")
      ' Only indexes 0 and 1 of the relay array are saved.
      writer.WriteValue(DM600_config.relay_message_on_A(0))
      writer.WriteEndElement()
      writer.WriteStartElement("RELAY_MESSAGE_1")
      writer.WriteValue(DM600_config.relay_message_on_A(1))
      writer.WriteEndElement()

      'new messages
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

      ' Closes INTS, ending the integer and flag block.
      writer.WriteEndElement()

      writer.WriteStartElement("PROFILE")

      'save profile - other data
      writer.WriteStartElement("PROFILE_TITLE")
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
      ' TAG is always written with two spaces, whatever the device holds.
      writer.WriteValue("  ")
      writer.WriteEndElement()

      writer.WriteEndElement()

      ' LIN takes the first 44 entries of DM600_config.fp. Entries 44 to 47 go into the CJ
      ' profiles that follow.
      writer.WriteStartElement("LIN")

      ' fi is a Byte, so the loop runs exactly 44 times, for fi 0 to 43.
      For fi = 0 To 43

         ' The count runs backwards, so coefficients are written from the highest down. fi 0 gives
         ' number 44, and fi 43 gives number 1.
         number = 44 - fi

         ' The element number is one-based and the array index zero-based. number 44 reads fp(43)
         ' and number 1 reads fp(0), so the file runs C44 down to C1 and covers fp(0) to fp(43).
         tempvalue = DM600_config.fp(number - 1)
         ' The Decimal number concatenates as plain digits, giving names C44 through C1.
         writer.WriteStartElement("C" & number)
         ' Each coefficient passes through the Decimal tempvalue, so it is written in Decimal
         ' form, not in the array's own element type.
         writer.WriteValue(tempvalue)
         writer.WriteEndElement()
      Next
      writer.WriteEndElement()

      ' Each of fp(44) to fp(47) gets its own wrapper element directly under DataSet, not a shared
      ' group.
      writer.WriteStartElement("CJ_PROFILE_1") 'write cj 1
      writer.WriteStartElement("CJ_1")
      writer.WriteValue(DM600_config.fp(44))
      writer.WriteEndElement()
      writer.WriteEndElement()

      writer.WriteStartElement("CJ_PROFILE_2") 'write cj 2
      writer.WriteStartElement("CJ_2")
      writer.WriteValue(DM600_config.fp(45))
      writer.WriteEndElement()
      writer.WriteEndElement()

      writer.WriteStartElement("CJ_PROFILE_3") 'write cj 3
      writer.WriteStartElement("CJ_3")
      writer.WriteValue(DM600_config.fp(46))
      writer.WriteEndElement()
      writer.WriteEndElement()

      writer.WriteStartElement("CJ_PROFILE_4") 'write cj 4
      writer.WriteStartElement("CJ_4")
      writer.WriteValue(DM600_config.fp(47))
      writer.WriteEndElement()
      writer.WriteEndElement()
      'manifest
      writer.WriteStartElement("MANIFEST")
      writer.WriteStartElement("ID")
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
      ' The manifest's spare integer is saved under the INT_1 name.
      writer.WriteValue(smart_display_tag_manifest.spare_int)
      writer.WriteEndElement()

      writer.WriteStartElement("PASS_0")
      ' The four password bytes are stored as separate elements PASS_0 to PASS_3, in byte order.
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
      ' The last two end calls close MANIFEST and then DataSet, in that order, to balance the root
      ' opened at the start.
      writer.WriteEndElement() 'manifest
      writer.WriteEndElement() 'dataset
      ' Close flushes the writer's buffer and releases the file. Until this runs the file on disk
      ' may be incomplete.
      writer.Close()
      Exit Sub
err:
      ' writer is still Nothing if the failure came before or during opening it, such as a missing
      ' folder, so it is closed only if it was created. Anything already written stays in the
      ' file.
      If writer IsNot Nothing Then writer.Close()
      MessageBox.Show("Save did not work")
   End Sub

End Class
