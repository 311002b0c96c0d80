' Writes the current DM650LP configuration to one indented XML file: the device settings held in
' Smart_Display_comms.DM600_config and the tag manifest in
' Smart_Display_comms.smart_display_tag_manifest. Save_DM650LP_Xml first picks the target path. In
' quick mode it builds a fixed path under the common application-data folder from filename_quick.
' Otherwise it asks through Welcome.SaveFileDialog and keeps the chosen path in
' Globals.config_apppath. It then writes a DataSet root whose children come in a fixed order:
' DATE, FILE, MODEL, FLOATS, INTS, PROFILE, LIN, four CJ_PROFILE blocks and MANIFEST. A runtime
' error anywhere in the routine goes to one handler, which closes the writer and shows a failure
' message; no result is returned to the caller.
Imports System.IO.Ports
Imports System.IO
Imports System.Text
Imports System.Xml


Partial Public Class DM650LP
    Inherits System.Windows.Forms.Form


#Region "Save Configuration to XML file Options"


    ''' <summary>
    ''' Saves without asking when quick is True, using filename_quick as the bare file name;
    ''' otherwise the user picks the file. In both modes filename_quick is also written into the
    ''' MODEL/TYPE element, so callers of the dialog path must still pass a meaningful value. The
    ''' routine reads shared configuration state and never changes it; its only side effects are the
    ''' file on disk, the dialog and Globals.config_apppath.
    ''' </summary>
    Sub Save_DM650LP_Xml(ByVal quick As Boolean, ByVal filename_quick As String)


        ' Every runtime error from here on, including a failure to create the file, jumps to
        ' Save_error instead of reaching the caller, so callers cannot tell a failed save from a
        ' successful one.
        On Error GoTo Save_error
        Dim sdf As New specialfolder
        Dim index As Decimal
        Dim i As Byte
        Dim X As Decimal
        Dim file_date As Date
        ' The timestamp is taken once, before any dialog is shown, so FILE_CREATED records when
        ' the save began rather than when the user confirmed the file name.
        file_date = Date.Now
        Dim xmlDoc As XmlDocument = New XmlDocument()
        Dim file_name As String
        file_name = Customise.DM650LP_MODEL


        If quick = True Then

            ' The quick path is COMMON_APPDATA\<Supplier_Name>\USB Speed Link
            ' Data\USB_Link\quick\<filename_quick>.xml; an existing file of that name is replaced
            ' without a prompt. If the quick folder does not exist, the writer constructor below
            ' raises and control goes to Save_error.
            file_name = (sdf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\" & "quick" & "\" & filename_quick & ".xml")
        Else

            Welcome.SaveFileDialog.Title = "Save File"
            ' Dialog saves start in the sibling Config folder under the same supplier directory
            ' that quick saves use.
            Welcome.SaveFileDialog.InitialDirectory = sdf.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Customise.Supplier_Name + "\USB Speed Link Data\USB_Link\" & "Config"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"

            ' The last confirmed path is offered as the default name, so repeated saves point the
            ' user at the previous file.
            Welcome.SaveFileDialog.FileName = Globals.config_apppath

            Welcome.SaveFileDialog.FilterIndex = 2
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so relative paths used elsewhere are not shifted by the user's browsing.
            Welcome.SaveFileDialog.RestoreDirectory = True
            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                file_name = Welcome.SaveFileDialog.FileName
                ' Globals.config_apppath is updated only on OK, which keeps it in step with the
                ' file actually written.
                Globals.config_apppath = Welcome.SaveFileDialog.FileName
            Else
                ' Returning here leaves both the file on disk and Globals.config_apppath untouched.
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If

        ' Opening the writer on a path creates the file, or truncates an existing one, at this
        ' point. From here until Close the file holds a partial document.
        Dim xmlWriter As XmlTextWriter = New XmlTextWriter(file_name, System.Text.Encoding.UTF8)

        ' Passing True writes standalone="yes" into the XML declaration; the element content
        ' written afterwards does not depend on it.
        xmlWriter.WriteStartDocument(True)
        ' Formatting must be set before child elements are written to take effect; each nesting
        ' level is indented by two spaces.
        xmlWriter.Formatting = Formatting.Indented
        xmlWriter.Indentation = 2

        xmlWriter.WriteStartElement("DataSet") ' <--- This is the 'name' of your table
        xmlWriter.WriteStartElement("DATE") ' <--- This is the 'name' of your table
        xmlWriter.WriteStartElement("FILE_CREATED")
        ' file_date is a Date passed to WriteString, so it goes through VB's implicit conversion
        ' to String under the current culture. Any loader parsing FILE_CREATED has to accept that
        ' culture's date format.
        xmlWriter.WriteString(file_date)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FILE") ' <--- This is the 'name' of your table
        xmlWriter.WriteStartElement("NAME")
        ' NAME records the full path the file was written to, not only the bare name.
        xmlWriter.WriteString(file_name)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MODEL") ' <--- This is the 'name' of your table
        xmlWriter.WriteStartElement("TYPE")
        ' TYPE holds filename_quick in both save modes, including dialog saves, where the user's
        ' chosen name may differ from it.
        xmlWriter.WriteString(filename_quick)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteEndElement()

        ' Inside FLOATS some entries go through WriteValue, which uses XML number formatting.
        ' Others (2, 3, 4, 7, 10, 11, 12, 15) go through WriteString, which relies on implicit
        ' conversion under the current culture. A loader must accept both forms, and changing the
        ' call for an entry changes its text in the file.
        xmlWriter.WriteStartElement("FLOATS") ' <--- This is the 'name' of your table
        xmlWriter.WriteStartElement("FLOAT_0")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.floats(0))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_1")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.floats(1))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_2")
        xmlWriter.WriteString(Smart_Display_comms.DM600_config.floats(2))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_3")
        xmlWriter.WriteString(Smart_Display_comms.DM600_config.floats(3))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_4")
        xmlWriter.WriteString(Smart_Display_comms.DM600_config.floats(4))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_5")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.floats(5))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_6")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.floats(6))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_7")
        xmlWriter.WriteString(Smart_Display_comms.DM600_config.floats(7))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("FLOAT_8")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.floats(8))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_9")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.floats(9))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_10")
        xmlWriter.WriteString(Smart_Display_comms.DM600_config.floats(10))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_11")
        xmlWriter.WriteString(Smart_Display_comms.DM600_config.floats(11))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("FLOAT_12")
        xmlWriter.WriteString(Smart_Display_comms.DM600_config.floats(12))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_13")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.floats(13))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_14")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.floats(14))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("FLOAT_15")
        xmlWriter.WriteString(Smart_Display_comms.DM600_config.floats(15))
        xmlWriter.WriteEndElement()


        ' The seven MESSAGE_FLOAT entries are nested inside FLOATS, not in a separate block,
        ' because FLOATS is only closed after them.
        xmlWriter.WriteStartElement("MESSAGE_FLOAT_0")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message_float(0))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_FLOAT_1")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message_float(1))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_FLOAT_2")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message_float(2))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_FLOAT_3")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message_float(3))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_FLOAT_4")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message_float(4))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_FLOAT_5")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message_float(5))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_FLOAT_6")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message_float(6))
        xmlWriter.WriteEndElement()

        ' Closes FLOATS. Moving any FLOAT or MESSAGE_FLOAT element below this line would change
        ' its parent and its path in the file.
        xmlWriter.WriteEndElement()

        ' INTS contains more than the sixteen INT_n values. ALERT, TEMP_ON, MESSAGE_ON,
        ' MESSAGEB_ON, RELAY_MESSAGE and MESSAGE entries are all written before INTS is closed, so
        ' they are its children as well.
        xmlWriter.WriteStartElement("INTS") ' <--- This is the 'name' of your table
        xmlWriter.WriteStartElement("INT_0")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(0))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_1")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(1))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_2")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(2))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_3")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(3))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_4")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(4))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_5")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(5))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_6")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(6))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("INT_7")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(7))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_8")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(8))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_9")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(9))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_10")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(10))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_11")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(11))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_12")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(12))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("INT_13")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(13))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_14")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(14))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("INT_15")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.int(15))
        xmlWriter.WriteEndElement()
        ' Eight alert and eight temperature-on entries (indices 0 to 7) are written, against seven
        ' entries (0 to 6) for each message group below.
        xmlWriter.WriteStartElement("ALERT0")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_alert(0))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("ALERT1")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_alert(1))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("ALERT2")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_alert(2))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("ALERT3")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_alert(3))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("ALERT4")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_alert(4))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("ALERT5")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_alert(5))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("ALERT6")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_alert(6))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("ALERT7")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_alert(7))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("TEMP_ON0")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(0))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("TEMP_ON1")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(1))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("TEMP_ON2")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(2))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("TEMP_ON3")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(3))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("TEMP_ON4")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(4))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("TEMP_ON5")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(5))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("TEMP_ON6")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(6))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("TEMP_ON7")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_temperature_on(7))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("MESSAGE_ON0")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(0))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_ON1")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(1))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_ON2")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(2))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_ON3")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(3))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_ON4")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(4))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_ON5")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(5))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_ON6")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageA_on(6))
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("MESSAGEB_ON0")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(0))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGEB_ON1")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(1))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGEB_ON2")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(2))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGEB_ON3")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(3))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGEB_ON4")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(4))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGEB_ON5")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(5))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGEB_ON6")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_messageB_on(6))
        xmlWriter.WriteEndElement()


        ' Only indices 0 and 1 of relay_message_on_A are saved.
        xmlWriter.WriteStartElement("RELAY_MESSAGE_0")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.relay_message_on_A(0))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("RELAY_MESSAGE_1")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.relay_message_on_A(1))
        xmlWriter.WriteEndElement()


        xmlWriter.WriteStartElement("MESSAGE_0")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message(0))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_1")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message(1))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_2")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message(2))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_3")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message(3))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_4")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message(4))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_5")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message(5))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MESSAGE_6")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.display_message(6))
        xmlWriter.WriteEndElement()
        ' Closes INTS, which has been open since the INT_0 block, so every element from INT_0
        ' through MESSAGE_6 sits under it.
        xmlWriter.WriteEndElement()

        ' PROFILE groups the title and units strings, four entries of config_input_float and four
        ' entries of config_input_byte, followed by TAG.
        xmlWriter.WriteStartElement("PROFILE") ' <--- This is the 'name' of your table
        xmlWriter.WriteStartElement("PROFILE_TITLE")
        xmlWriter.WriteString(Smart_Display_comms.DM600_config.title)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PROFILE_UNITS")
        xmlWriter.WriteString(Smart_Display_comms.DM600_config.units)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PROFILE_SIGNAL_LOW")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.config_input_float(0))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PROFILE_SIGNAL_HIGH")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.config_input_float(1))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PROFILE_PROCESS_LOW")
        ' The process-range pair uses WriteString, while the signal-range pair above uses
        ' WriteValue, so the two pairs can be formatted differently in the file.
        xmlWriter.WriteString(Smart_Display_comms.DM600_config.config_input_float(2))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PROFILE_PROCESS_HIGH")
        xmlWriter.WriteString(Smart_Display_comms.DM600_config.config_input_float(3))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PROFILE_LIN_TYPE")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.config_input_byte(0))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PROFILE_LIN_ORDER")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.config_input_byte(1))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PROFILE_LIN_SEGMENTS")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.config_input_byte(2))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PROFILE_LIN_INPUT_TYPE")
        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.config_input_byte(3))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("TAG")
        ' TAG is always written as two spaces, whatever tag value the device holds; it does not
        ' come from the configuration.
        xmlWriter.WriteValue("  ")

        xmlWriter.WriteEndElement()

        xmlWriter.WriteEndElement() 'end profile

        ' LIN holds the first 44 entries of fp, written in descending order as elements C44 down
        ' to C1.
        xmlWriter.WriteStartElement("LIN")

        ' index runs 44 - i, so the element number n always stores fp(n - 1). For i = 0, index =
        ' 44 and fp(43) is written as C44. For i = 43, index = 1 and fp(0) is written as C1. The
        ' document order is therefore C44 first and C1 last, and a loader that matches by element
        ' name does not depend on that order.
        For i = 0 To 43 Step 1
            index = 44 - i
            ' index is a Decimal and is implicitly converted to an integer subscript. X is a
            ' Decimal, so WriteValue emits each point in decimal notation rather than in
            ' floating-point form.
            X = Smart_Display_comms.DM600_config.fp(index - 1)
            xmlWriter.WriteStartElement("C" & index)
            xmlWriter.WriteValue(X)
            xmlWriter.WriteEndElement()
        Next
        xmlWriter.WriteEndElement() 'end lin

        ' fp(44) through fp(47), the four entries after the linearisation points, each get their
        ' own wrapper element, CJ_PROFILE_n around CJ_n. fp must therefore hold at least 48
        ' entries, or the out-of-range access raises and control goes to Save_error.
        xmlWriter.WriteStartElement("CJ_PROFILE_1")
        xmlWriter.WriteStartElement("CJ_1")

        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.fp(44))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("CJ_PROFILE_2")
        xmlWriter.WriteStartElement("CJ_2")

        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.fp(45))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("CJ_PROFILE_3")
        xmlWriter.WriteStartElement("CJ_3")

        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.fp(46))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("CJ_PROFILE_4")
        xmlWriter.WriteStartElement("CJ_4")

        xmlWriter.WriteValue(Smart_Display_comms.DM600_config.fp(47))
        xmlWriter.WriteEndElement()
        xmlWriter.WriteEndElement()

        ' MANIFEST copies fields from Smart_Display_comms.smart_display_tag_manifest, each written
        ' through WriteValue.
        xmlWriter.WriteStartElement("MANIFEST")
        xmlWriter.WriteStartElement("ID")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.ID)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("TAG_NUMBER")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.Tag_No)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("WEB_ADDRESS")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.web_address)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("LOG_POINTER")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.log_pointer)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("LOG_RATE")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.Log_Rate)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("LOG_TYPE")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.Log_Type)
        xmlWriter.WriteEndElement()
        ' This MODEL element is the manifest's model field and is distinct from the top-level
        ' MODEL/TYPE block. A loader must select it by its MANIFEST parent, not by name alone.
        xmlWriter.WriteStartElement("MODEL")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.model)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("SENSOR")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.sensor)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("BATTERY")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.battery)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("DELAYED_START")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.delayed_start)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("DELAYED_START_STATE")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.delayed_start_state)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("LOG_FULL")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.log_full)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("LOG_ROLLOVER")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.Log_rollover)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("NO_LOGS")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.no_logs)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MAX_LOGS")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.Max_Logs)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("LATITUDE")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.latitude)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("LONGITUDE")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.longitude)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("LOW_PV")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.low_PV_range)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("HIGH_PV")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.high_PV_range)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MIN_PV")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.min_PV_range)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("MAX_PV")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.max_PV_range)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("DECIMAL_1")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.float_1)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PV")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.PV)
        xmlWriter.WriteEndElement()

        xmlWriter.WriteStartElement("FILE_NO_LOGS")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.file_No_Logs)
        xmlWriter.WriteEndElement()
        ' The manifest's spare_int is stored under the name INT_1, the same name as an element
        ' inside INTS. Only the parent element tells the two apart.
        xmlWriter.WriteStartElement("INT_1")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.spare_int)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PASS_0")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.password_byte_0)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PASS_1")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.password_byte_1)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PASS_2")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.password_byte_2)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("PASS_3")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.password_byte_3)
        xmlWriter.WriteEndElement()
        xmlWriter.WriteStartElement("LOG_UNIT_STRING")
        xmlWriter.WriteValue(Smart_Display_comms.smart_display_tag_manifest.log_unit_string)
        xmlWriter.WriteEndElement()
        ' The two closing calls end MANIFEST and then the DataSet root. Every element opened above
        ' must be closed before this point for the root to be the last element closed.
        xmlWriter.WriteEndElement()  'end manifest
        xmlWriter.WriteEndElement()  'end dataset

        ' Close flushes buffered output and releases the file. Until then the file can be
        ' incomplete and stays open to this process.
        xmlWriter.Close()

        ' Exiting here keeps a successful save from falling through into the error handler and
        ' showing the failure message.
        Exit Sub

Save_error:
        ' xmlWriter is still Nothing when the error happens before the writer is created, for
        ' example when the quick folder is missing, hence the check. Closing releases the file,
        ' which then holds only the elements written before the error.
        If xmlWriter IsNot Nothing Then xmlWriter.Close()
        MessageBox.Show("Save did not work")
        Exit Sub
    End Sub
#End Region
End Class
