' Saves the in-memory DM600_config settings and the smart_display_tag_manifest details as an
' indented UTF-8 XML file under a single DataSet root. In quick mode the path is built from the
' common application data folder and filename_quick with no user prompt. Otherwise a save dialog
' picks the path, and config_apppath remembers that path for the next save. The file is written
' top to bottom in a fixed order: DATE, FILE, MODEL, FLOATS, INTS (which also wraps the alert,
' temperature and message flags), PROFILE, LIN, four CJ profiles, then MANIFEST. The element names
' and their nesting are the file's layout, so renaming, reordering or moving an element changes
' what any reader of these files finds. Any runtime error closes the writer if it exists and shows
' a message instead of passing the error to the caller.
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Xml
Imports System.Text
Imports System.Collections
Imports System.Windows.Forms.Control
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class DM650HM
    Inherits System.Windows.Forms.Form


    Public Sub Save_DM600_Xml(ByVal quick As Boolean, ByVal filename_quick As String)

        ' Every statement below is covered by this handler, including the dialog, the folder
        ' lookup, file creation and each write. No error reaches the caller, and the caller gets
        ' no return value showing whether the save worked.
        On Error GoTo Save_Error
        ' not generic data is saved

        Dim float_no As Decimal
        ' Used only to resolve the common application data folder for both the quick path and the
        ' dialog's starting folder.
        Dim my_folder As New specialfolder
        ' Taken once, before the dialog opens, so FILE_CREATED records when the save began rather
        ' than when the user confirmed it.
        Dim file_time As DateTime = DateTime.Now
        Dim write_xml As New XmlDocument
        ' temp_string ends up holding the full target path in both branches. The same string is
        ' passed to the writer and also stored in FILE/NAME.
        Dim temp_string As String = Customise.DM650_MODEL
        ' It is declared without a value, so it stays Nothing until the constructor succeeds. The
        ' error handler relies on that to tell whether there is anything to close.
        Dim xmltextwriter As XmlTextWriter
        ' Byte is enough for the LIN loop counter, which runs 0 to 43.
        Dim int_no As Byte
        ' Holds one linearisation coefficient at a time while the LIN loop writes it out.
        Dim float_value As Decimal

        ' Quick mode skips the dialog and writes straight to
        ' …\USB_Link\quick\<filename_quick>.xml. If that folder does not exist, the writer
        ' constructor throws and control moves to Save_Error.
        If quick Then
            temp_string = (my_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml")
        Else
            ' Used only as the dialog's starting folder. The user may still browse anywhere and
            ' save there.
            Dim folder As String = my_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\Config"

            With Welcome.SaveFileDialog

                .Title = "Save File"
                .InitialDirectory = folder
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                ' The dialog is pre-filled with the path remembered from the last non-quick save,
                ' so repeated saves default to the same file.
                .FileName = config_apppath
                ' FilterIndex is 1-based, so this selects the second filter entry.
                .FilterIndex = 2
                ' Puts the process's current directory back after the dialog closes, so browsing
                ' does not change where later relative paths resolve.
                .RestoreDirectory = True

                ' Only an OK result continues. Any other result, such as Cancel or closing the
                ' dialog, falls into the Else branch.
                If .ShowDialog() = DialogResult.OK Then


                    temp_string = .FileName

                    ' Updated only after OK, so a cancelled dialog keeps the previous remembered
                    ' path.
                    config_apppath = .FileName   ' for single application run working in no quick save mode

                Else

                    ' Leaves before the writer is created, so cancelling writes no file and leaves
                    ' any existing file untouched.
                    MessageBox.Show("File save abandoned")
                    Exit Sub

                End If

            End With

        End If


        ' Creates the file or overwrites an existing one at temp_string. From this point a partly
        ' written file can remain on disk if a later write fails.
        xmltextwriter = New XmlTextWriter(temp_string, System.Text.Encoding.UTF8)
        ' Writes the XML declaration with standalone="yes". Nothing may be written before it.
        xmltextwriter.WriteStartDocument(True)
        ' Indentation is set after the declaration but before the first element, so every element
        ' below is laid out two spaces per nesting level.
        xmltextwriter.Formatting = Formatting.Indented
        xmltextwriter.Indentation = 2



        ' add initial data
        xmltextwriter.WriteStartElement("DataSet")

        ' add the date
        xmltextwriter.WriteStartElement("DATE")
        ' DATE holds one child, FILE_CREATED. Each Start call here is paired with an End call, and
        ' the outer End at the next-but-one line closes DATE.
        xmltextwriter.WriteStartElement("FILE_CREATED")
        ' The DateTime is passed to WriteString through Visual Basic's implicit conversion to
        ' String, so the text follows the current culture's date and time format, not a fixed XML
        ' format.
        xmltextwriter.WriteString(file_time)
        xmltextwriter.WriteEndElement()
        xmltextwriter.WriteEndElement()

        'add file name
        xmltextwriter.WriteStartElement("FILE")
        xmltextwriter.WriteStartElement("NAME")
        ' Stores the full path, folder included, not just the file name. It records where the file
        ' was first written, even if the file is later moved.
        xmltextwriter.WriteString(temp_string)

        xmltextwriter.WriteEndElement()
        xmltextwriter.WriteEndElement()


        xmltextwriter.WriteStartElement("MODEL")
        xmltextwriter.WriteStartElement("TYPE")
        ' MODEL/TYPE gets filename_quick in both modes. After a dialog save it holds whatever the
        ' caller passed in, not the name the user chose.
        xmltextwriter.WriteString(filename_quick)
        xmltextwriter.WriteEndElement()
        xmltextwriter.WriteEndElement()

        ' write out floats

        xmltextwriter.WriteStartElement("FLOATS")

        xmltextwriter.WriteStartElement("FLOAT_0")
        ' FLOAT_0 to FLOAT_15 map one-to-one to DM600_config.floats indexes 0 to 15.
        xmltextwriter.WriteValue(DM600_config.floats(0))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_1")
        xmltextwriter.WriteValue(DM600_config.floats(1))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_2")
        ' Indexes 2, 3, 4, 7, 10, 11, 12 and 15 go through WriteString, using Visual Basic's
        ' culture-dependent number-to-text conversion. The others use WriteValue, which writes
        ' XML's culture-independent number format. On a culture that uses a comma decimal
        ' separator, the two styles differ in the same file, so a reader has to accept both.
        xmltextwriter.WriteString(DM600_config.floats(2))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_3")
        xmltextwriter.WriteString(DM600_config.floats(3))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_4")
        xmltextwriter.WriteString(DM600_config.floats(4))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_5")
        xmltextwriter.WriteValue(DM600_config.floats(5))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_6")
        xmltextwriter.WriteValue(DM600_config.floats(6))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_7")
        xmltextwriter.WriteString(DM600_config.floats(7))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_8")
        xmltextwriter.WriteValue(DM600_config.floats(8))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_9")
        xmltextwriter.WriteValue(DM600_config.floats(9))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_10")
        xmltextwriter.WriteString(DM600_config.floats(10))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_11")
        xmltextwriter.WriteString(DM600_config.floats(11))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_12")
        xmltextwriter.WriteString(DM600_config.floats(12))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_13")
        xmltextwriter.WriteValue(DM600_config.floats(13))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_14")
        xmltextwriter.WriteValue(DM600_config.floats(14))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FLOAT_15")
        xmltextwriter.WriteString(DM600_config.floats(15))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_FLOAT_0")
        ' The seven display_message_float values, indexes 0 to 6, are written inside FLOATS after
        ' the sixteen floats.
        xmltextwriter.WriteValue(DM600_config.display_message_float(0))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_FLOAT_1")
        xmltextwriter.WriteValue(DM600_config.display_message_float(1))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_FLOAT_2")
        xmltextwriter.WriteValue(DM600_config.display_message_float(2))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_FLOAT_3")
        xmltextwriter.WriteValue(DM600_config.display_message_float(3))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_FLOAT_4")
        xmltextwriter.WriteValue(DM600_config.display_message_float(4))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_FLOAT_5")
        xmltextwriter.WriteValue(DM600_config.display_message_float(5))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_FLOAT_6")
        xmltextwriter.WriteValue(DM600_config.display_message_float(6))
        xmltextwriter.WriteEndElement()


        ' Closes FLOATS. Only the FLOAT_n and MESSAGE_FLOAT_n elements sit inside it.
        xmltextwriter.WriteEndElement()


        ' write out ints

        xmltextwriter.WriteStartElement("INTS")

        xmltextwriter.WriteStartElement("INT_0")
        ' INT_0 to INT_15 map one-to-one to DM600_config.int indexes 0 to 15.
        xmltextwriter.WriteValue(DM600_config.int(0))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_1")
        xmltextwriter.WriteValue(DM600_config.int(1))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_2")
        xmltextwriter.WriteValue(DM600_config.int(2))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_3")
        xmltextwriter.WriteValue(DM600_config.int(3))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_4")
        xmltextwriter.WriteValue(DM600_config.int(4))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_5")
        xmltextwriter.WriteValue(DM600_config.int(5))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_6")
        xmltextwriter.WriteValue(DM600_config.int(6))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_7")
        xmltextwriter.WriteValue(DM600_config.int(7))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_8")
        xmltextwriter.WriteValue(DM600_config.int(8))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_9")
        xmltextwriter.WriteValue(DM600_config.int(9))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_10")
        xmltextwriter.WriteValue(DM600_config.int(10))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_11")
        xmltextwriter.WriteValue(DM600_config.int(11))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_12")
        xmltextwriter.WriteValue(DM600_config.int(12))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_13")
        xmltextwriter.WriteValue(DM600_config.int(13))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_14")
        xmltextwriter.WriteValue(DM600_config.int(14))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_15")
        xmltextwriter.WriteValue(DM600_config.int(15))
        xmltextwriter.WriteEndElement()

        ' alerts

        xmltextwriter.WriteStartElement("ALERT0")
        ' No new wrapper is opened here, so ALERT, TEMP_ON, MESSAGE_ON, MESSAGEB_ON, RELAY_MESSAGE
        ' and MESSAGE elements all sit inside INTS, next to the INT_n elements.
        xmltextwriter.WriteValue(DM600_config.display_alert(0))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("ALERT1")
        xmltextwriter.WriteValue(DM600_config.display_alert(1))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("ALERT2")
        xmltextwriter.WriteValue(DM600_config.display_alert(2))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("ALERT3")
        xmltextwriter.WriteValue(DM600_config.display_alert(3))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("ALERT4")
        xmltextwriter.WriteValue(DM600_config.display_alert(4))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("ALERT5")
        xmltextwriter.WriteValue(DM600_config.display_alert(5))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("ALERT6")
        xmltextwriter.WriteValue(DM600_config.display_alert(6))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("ALERT7")
        xmltextwriter.WriteValue(DM600_config.display_alert(7))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("TEMP_ON0")
        ' TEMP_ON0 to TEMP_ON7 cover eight display_temperature_on entries, matching the eight
        ' alerts.
        xmltextwriter.WriteValue(DM600_config.display_temperature_on(0))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("TEMP_ON1")
        xmltextwriter.WriteValue(DM600_config.display_temperature_on(1))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("TEMP_ON2")
        xmltextwriter.WriteValue(DM600_config.display_temperature_on(2))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("TEMP_ON3")
        xmltextwriter.WriteValue(DM600_config.display_temperature_on(3))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("TEMP_ON4")
        xmltextwriter.WriteValue(DM600_config.display_temperature_on(4))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("TEMP_ON5")
        xmltextwriter.WriteValue(DM600_config.display_temperature_on(5))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("TEMP_ON6")
        xmltextwriter.WriteValue(DM600_config.display_temperature_on(6))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("TEMP_ON7")
        xmltextwriter.WriteValue(DM600_config.display_temperature_on(7))
        xmltextwriter.WriteEndElement()

        ' messageA

        xmltextwriter.WriteStartElement("MESSAGE_ON0")
        ' The messageA flags use the element name MESSAGE_ONn, without the letter A. Only the B
        ' set carries its letter, as MESSAGEB_ONn.
        xmltextwriter.WriteValue(DM600_config.display_messageA_on(0))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_ON1")
        xmltextwriter.WriteValue(DM600_config.display_messageA_on(1))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_ON2")
        xmltextwriter.WriteValue(DM600_config.display_messageA_on(2))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_ON3")
        xmltextwriter.WriteValue(DM600_config.display_messageA_on(3))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_ON4")
        xmltextwriter.WriteValue(DM600_config.display_messageA_on(4))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_ON5")
        xmltextwriter.WriteValue(DM600_config.display_messageA_on(5))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_ON6")
        xmltextwriter.WriteValue(DM600_config.display_messageA_on(6))
        xmltextwriter.WriteEndElement()

        ' messageB

        xmltextwriter.WriteStartElement("MESSAGEB_ON0")
        ' Seven messageB flags, indexes 0 to 6, mirror the seven messageA flags.
        xmltextwriter.WriteValue(DM600_config.display_messageB_on(0))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGEB_ON1")
        xmltextwriter.WriteValue(DM600_config.display_messageB_on(1))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGEB_ON2")
        xmltextwriter.WriteValue(DM600_config.display_messageB_on(2))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGEB_ON3")
        xmltextwriter.WriteValue(DM600_config.display_messageB_on(3))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGEB_ON4")
        xmltextwriter.WriteValue(DM600_config.display_messageB_on(4))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGEB_ON5")
        xmltextwriter.WriteValue(DM600_config.display_messageB_on(5))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGEB_ON6")
        xmltextwriter.WriteValue(DM600_config.display_messageB_on(6))
        xmltextwriter.WriteEndElement()

        ' relay messages

        xmltextwriter.WriteStartElement("RELAY_MESSAGE_0")
        ' Only indexes 0 and 1 of relay_message_on_A are saved.
        xmltextwriter.WriteValue(DM600_config.relay_message_on_A(0))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("RELAY_MESSAGE_1")
        xmltextwriter.WriteValue(DM600_config.relay_message_on_A(1))
        xmltextwriter.WriteEndElement()

        ' messages 

        xmltextwriter.WriteStartElement("MESSAGE_0")
        ' MESSAGE_0 to MESSAGE_6 hold display_message indexes 0 to 6. They are distinct from the
        ' MESSAGE_ONn flags and the MESSAGE_FLOAT_n values, which share the same index range.
        xmltextwriter.WriteValue(DM600_config.display_message(0))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_1")
        xmltextwriter.WriteValue(DM600_config.display_message(1))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_2")
        xmltextwriter.WriteValue(DM600_config.display_message(2))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_3")
        xmltextwriter.WriteValue(DM600_config.display_message(3))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_4")
        xmltextwriter.WriteValue(DM600_config.display_message(4))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_5")
        xmltextwriter.WriteValue(DM600_config.display_message(5))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MESSAGE_6")
        xmltextwriter.WriteValue(DM600_config.display_message(6))
        xmltextwriter.WriteEndElement()


        ' Closes INTS, the wrapper opened before INT_0, which ends the whole ints, flags and
        ' messages block.
        xmltextwriter.WriteEndElement()


        ' write out profile used

        xmltextwriter.WriteStartElement("PROFILE")

        xmltextwriter.WriteStartElement("PROFILE_TITLE")
        ' Title and units are written as text, as they stand.
        xmltextwriter.WriteString(DM600_config.title)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PROFILE_UNITS")
        xmltextwriter.WriteString(DM600_config.units)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PROFILE_SIGNAL_LOW")
        ' config_input_float indexes 0 and 1 use WriteValue, while indexes 2 and 3 just below use
        ' WriteString. The same culture difference described for FLOATS applies to the process low
        ' and high values.
        xmltextwriter.WriteValue(DM600_config.config_input_float(0))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PROFILE_SIGNAL_HIGH")
        xmltextwriter.WriteValue(DM600_config.config_input_float(1))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PROFILE_PROCESS_LOW")
        xmltextwriter.WriteString(DM600_config.config_input_float(2))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PROFILE_PROCESS_HIGH")
        xmltextwriter.WriteString(DM600_config.config_input_float(3))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PROFILE_LIN_TYPE")
        ' config_input_byte indexes 0 to 3 hold the linearisation type, order, segment count and
        ' input type, in that order.
        xmltextwriter.WriteValue(DM600_config.config_input_byte(0))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PROFILE_LIN_ORDER")
        xmltextwriter.WriteValue(DM600_config.config_input_byte(1))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PROFILE_LIN_SEGMENTS")
        xmltextwriter.WriteValue(DM600_config.config_input_byte(2))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PROFILE_LIN_INPUT_TYPE")
        xmltextwriter.WriteValue(DM600_config.config_input_byte(3))
        xmltextwriter.WriteEndElement()

        ' add tag name
        xmltextwriter.WriteStartElement("TAG")
        ' TAG always receives two spaces. No stored tag value is written here.
        xmltextwriter.WriteValue("  ")
        xmltextwriter.WriteEndElement()

        ' Closes PROFILE, so TAG is its last child.
        xmltextwriter.WriteEndElement()


        ' write out lin table

        xmltextwriter.WriteStartElement("LIN")

        ' Each pass writes one coefficient. float_no runs from 44 down to 1 and reads fp(float_no
        ' - 1). For example, int_no 0 gives float_no 44, so element C44 holds fp(43), and int_no
        ' 43 gives float_no 1, so C1 holds fp(0). The coefficients therefore appear in descending
        ' order, and only fp indexes 0 to 43 are covered.
        For int_no = 0 To 43
            ' coefs
            float_no = 44 - int_no
            ' float_no is a whole Decimal, so the index float_no - 1 converts to an integer
            ' without rounding.
            float_value = DM600_config.fp(float_no - 1)


            ' Concatenating the whole Decimal gives names with no decimal point, such as C44 or
            ' C1.
            xmltextwriter.WriteStartElement("C" & float_no)
            xmltextwriter.WriteValue(float_value)
            xmltextwriter.WriteEndElement()

        Next

        ' Closes LIN right after the 44th coefficient.
        xmltextwriter.WriteEndElement()


        ' fp indexes 44 to 47 follow straight after the LIN range. Each is written in its own
        ' CJ_PROFILE_n wrapper holding a single CJ_n element, for n from 1 to 4.
        xmltextwriter.WriteStartElement("CJ_PROFILE_1")

        xmltextwriter.WriteStartElement("CJ_1")
        ' CJ_1 is fp(44). Each later CJ number adds one to the index, up to CJ_4 at fp(47).
        xmltextwriter.WriteValue(DM600_config.fp(44))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("CJ_PROFILE_2")

        xmltextwriter.WriteStartElement("CJ_2")
        xmltextwriter.WriteValue(DM600_config.fp(45))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("CJ_PROFILE_3")

        xmltextwriter.WriteStartElement("CJ_3")
        xmltextwriter.WriteValue(DM600_config.fp(46))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("CJ_PROFILE_4")

        xmltextwriter.WriteStartElement("CJ_4")
        xmltextwriter.WriteValue(DM600_config.fp(47))
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteEndElement()

        'write manifest details

        xmltextwriter.WriteStartElement("MANIFEST")

        xmltextwriter.WriteStartElement("ID")
        ' MANIFEST copies the smart_display_tag_manifest fields one per element, in the order
        ' below.
        xmltextwriter.WriteValue(smart_display_tag_manifest.ID)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("TAG_NUMBER")
        xmltextwriter.WriteValue(smart_display_tag_manifest.Tag_No)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("WEB_ADDRESS")
        xmltextwriter.WriteValue(smart_display_tag_manifest.web_address)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("LOG_POINTER")
        xmltextwriter.WriteValue(smart_display_tag_manifest.log_pointer)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("LOG_RATE")
        xmltextwriter.WriteValue(smart_display_tag_manifest.Log_Rate)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("LOG_TYPE")
        xmltextwriter.WriteValue(smart_display_tag_manifest.Log_Type)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MODEL")
        ' This MODEL sits inside MANIFEST and is separate from the top-level MODEL/TYPE written
        ' earlier. A lookup has to use the full path to tell them apart.
        xmltextwriter.WriteValue(smart_display_tag_manifest.model)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("SENSOR")
        xmltextwriter.WriteValue(smart_display_tag_manifest.sensor)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("BATTERY")
        xmltextwriter.WriteValue(smart_display_tag_manifest.battery)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("DELAYED_START")
        xmltextwriter.WriteValue(smart_display_tag_manifest.delayed_start)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("DELAYED_START_STATE")
        xmltextwriter.WriteValue(smart_display_tag_manifest.delayed_start_state)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("LOG_FULL")
        xmltextwriter.WriteValue(smart_display_tag_manifest.log_full)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("LOG_ROLLOVER")
        xmltextwriter.WriteValue(smart_display_tag_manifest.Log_rollover)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("NO_LOGS")
        xmltextwriter.WriteValue(smart_display_tag_manifest.no_logs)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MAX_LOGS")
        xmltextwriter.WriteValue(smart_display_tag_manifest.Max_Logs)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("LATITUDE")
        xmltextwriter.WriteValue(smart_display_tag_manifest.latitude)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("LONGITUDE")
        xmltextwriter.WriteValue(smart_display_tag_manifest.longitude)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("LOW_PV")
        xmltextwriter.WriteValue(smart_display_tag_manifest.low_PV_range)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("HIGH_PV")
        xmltextwriter.WriteValue(smart_display_tag_manifest.high_PV_range)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MIN_PV")
        xmltextwriter.WriteValue(smart_display_tag_manifest.min_PV_range)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("MAX_PV")
        xmltextwriter.WriteValue(smart_display_tag_manifest.max_PV_range)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("DECIMAL_1")
        ' The element name DECIMAL_1 differs from the field it holds, which is float_1.
        xmltextwriter.WriteValue(smart_display_tag_manifest.float_1)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PV")
        xmltextwriter.WriteValue(smart_display_tag_manifest.PV)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("FILE_NO_LOGS")
        xmltextwriter.WriteValue(smart_display_tag_manifest.file_No_Logs)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("INT_1")
        ' This INT_1 under MANIFEST holds spare_int. It is unrelated to INT_1 under INTS, so only
        ' its parent element tells the two apart.
        xmltextwriter.WriteValue(smart_display_tag_manifest.spare_int)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PASS_0")
        ' PASS_0 to PASS_3 store the four password bytes separately, in byte order.
        xmltextwriter.WriteValue(smart_display_tag_manifest.password_byte_0)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PASS_1")
        xmltextwriter.WriteValue(smart_display_tag_manifest.password_byte_1)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PASS_2")
        xmltextwriter.WriteValue(smart_display_tag_manifest.password_byte_2)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("PASS_3")
        xmltextwriter.WriteValue(smart_display_tag_manifest.password_byte_3)
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteStartElement("LOG_UNIT_STRING")
        xmltextwriter.WriteValue(smart_display_tag_manifest.log_unit_string)
        xmltextwriter.WriteEndElement()

        ' Closes MANIFEST. The End call that follows closes the DataSet root, leaving no elements
        ' open before Close.
        xmltextwriter.WriteEndElement()

        xmltextwriter.WriteEndElement()

        ' Close flushes the buffered output to disk and releases the file. Without it the file
        ' could stay locked or incomplete.
        xmltextwriter.Close()

        ' Ends a successful save here, so the handler below runs only after an error.
        Exit Sub

Save_Error:

        ' If the error happened before the writer was created, for example in the folder lookup,
        ' xmltextwriter is still Nothing and nothing is closed. Otherwise the file stays on disk
        ' holding whatever was written before the failure.
        If xmltextwriter IsNot Nothing Then xmltextwriter.Close()

        ' The message is the only sign of failure. The error text is not shown, and the caller
        ' gets no result back.
        MessageBox.Show("Save did not work")


    End Sub

End Class
