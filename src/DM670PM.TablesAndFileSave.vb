' Builds DataTables from the device configuration held in DM600_config, sends a clock-sync command
' to the connected unit, and writes the whole configuration to an XML file. Each of the three
' table builders copies a fixed range of DM600_config array slots into a one-column table, with
' one row per slot in slot order. SyncClock_Click stores the current date, time and weekday in
' shared fields, then calls the sync command over dserial, and restores Timer1 and the cursor
' whether the call succeeds or fails. Save_DM670PM_Xml either builds a fixed path or asks for one
' through the Welcome form's save dialog, then streams DM600_config out element by element under a
' single DataSet root.
Imports System.IO.Ports
Imports System.IO
Imports System.Windows.Forms
Imports System.Text
Imports System.Math
Imports System.Threading


Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text appended to "Range " in the column header built by X_Y_Table_sections; when it holds
    ''' Nothing the header is just "Range ", because VB concatenation treats Nothing as an empty
    ''' string.
    ''' </summary>
    Dim input_units As String

    ''' <summary>
    ''' Returns a single Decimal column with seven rows, row n holding display_message_float(n - 1).
    ''' Format with "##0.000" rounds each value to three decimals as text before the table converts
    ''' it back to Decimal; for example 12.3456 becomes "12.346" and is stored as 12.346.
    ''' </summary>
    Public Function X_Y_Table_sections() As DataTable

        Dim Y_Table As New DataTable

        'define columns
        Y_Table.Columns.Add("Range " & input_units, GetType(System.Decimal))


        '------- do rows ---------------'


        For i As Byte = 1 To 7

            ' The counter runs 1 to 7 while the array is read at i - 1, so slots 0 through 6 are
            ' used; changing the bounds changes both which slots appear and the row count.
            Y_Table.Rows.Add(Format(DM600_config.display_message_float(i - 1), "##0.000"))
        Next

        Return Y_Table

    End Function

    ''' <summary>
    ''' Boolean table with eight rows mirroring display_temperature_on slots 0 to 7, so row r of the
    ''' result corresponds to slot r.
    ''' </summary>
    Public Function temperature_selection() As DataTable

        Dim Y_Table As New DataTable

        'define columns
        Y_Table.Columns.Add("temperature_select", GetType(System.Boolean))


        '------- do rows ---------------'


        For i As Byte = 1 To 8

            Y_Table.Rows.Add(DM600_config.display_temperature_on(i - 1))
        Next

        Return Y_Table

    End Function

    ''' <summary>
    ''' Same shape as temperature_selection but filled from display_alert slots 0 to 7, again with
    ''' row r matching slot r.
    ''' </summary>
    Public Function alert_selection() As DataTable

        Dim Y_Table As New DataTable

        'define columns
        Y_Table.Columns.Add("alert_select", GetType(System.Boolean))


        '------- do rows ---------------'


        For i As Byte = 1 To 8

            Y_Table.Rows.Add(DM600_config.display_alert(i - 1))
        Next

        Return Y_Table

    End Function

    ''' <summary>
    ''' Has no Handles clause, so it runs only for events attached with AddHandler; it shows
    ''' ToolStripWarning and nothing here hides it again.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' While Globals.loading is true, text changes do not show the unsaved-changes warning.
        If Globals.loading = False Then
            ToolStripWarning.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' On Error GoTo sends any runtime error in this handler, as well as a non-OK status from the
    ''' sync command, to the cancelled label, which reports the failure and restores the timer and
    ''' cursor exactly as the success path does.
    ''' </summary>
    Private Sub SyncClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncClock.Click

        On Error GoTo cancelled

        ' Timer1 stays off for the whole exchange and is switched back on in both exit paths, so
        ' any new early exit added here must also re-enable it.
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        ' The escaped slashes write a literal "/" whatever the current culture's date separator
        ' is, giving day/month/two-digit year; the time below uses a 24-hour clock.
        ecodin_date = DateTime.Now.ToString("dd\/MM\/yy")
        ecodin_time = DateTime.Now.ToString("HH:mm:ss")
        ' Weekday counts Sunday as day 1 by default, so subtracting one gives Sunday = 0 through
        ' Saturday = 6; a Wednesday yields 4 - 1 = 3.
        ecodin_Day = Weekday(Date.Now) - 1

        ' Sent only after the three time fields above are filled; any status other than FT_OK
        ' takes the same path as a runtime error.
        Dim status As Globals.FT_ERRORS = Command_SYNC_DM600_RTC(dserial, 1)

        If status <> Globals.FT_ERRORS.FT_OK Then

            GoTo cancelled
        Else

        End If

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        Exit Sub

cancelled:

        MsgBox("Clear Max Min did not work")

        Timer1.Enabled = True

        Me.Cursor = Cursors.Default

        Exit Sub

    End Sub
    ''' <summary>
    ''' With quick True no dialog is shown and the file name comes from filename_quick; otherwise
    ''' the user picks a path, which is also kept in config_apppath so the next dialog opens on it.
    ''' In both modes filename_quick is written into MODEL/TYPE.
    ''' </summary>
    Public Sub Save_DM670PM_Xml(ByVal quick As Boolean, ByVal filename_quick As String)

        'define XMLTextWriter It saves the confing file
        Dim filename As String
        ' From here on any runtime error jumps to cancelled, which closes the writer if it exists
        ' and shows a generic message; no error detail reaches the user.
        On Error GoTo cancelled
        Dim specialfolder As New specialfolder
        Dim activation_date As DateTime = DateTime.Now
        Dim doc As New Xml.XmlDocument
        Dim i As Byte

        filename = DM670PM_MODEL

        If quick = True Then
            ' Quick saves go to a fixed folder under the common application data folder, keyed by
            ' Supplier_Name, as filename_quick plus ".xml". Opening the writer overwrites an
            ' existing file of that name, and a missing folder makes the open fail and land in
            ' cancelled.
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else

            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.InitialDirectory = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Config"
            ' Both filter entries are identical; FilterIndex 2 below selects the second one
            ' because the index is one-based.
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' Pre-fills the dialog with the path chosen in the last dialog save, since an accepted
            ' dialog stores its result back into config_apppath, so repeated saves default to the
            ' same file.
            Welcome.SaveFileDialog.FileName = config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            If Welcome.SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                ' Cancelling returns before any writer exists, so no file is created or changed.
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If

        '--------------------------------------
        Dim writer As New Xml.XmlTextWriter(filename, System.Text.Encoding.UTF8)

        'add document info

        writer.WriteStartDocument(True)
        ' Setting Formatting after the XML declaration still indents every element that follows,
        ' two spaces per level.
        writer.Formatting = Xml.Formatting.Indented
        writer.Indentation = 2

        'add configuration data section

        writer.WriteStartElement("DataSet")
        ' DataSet is the single root; each section below is a child element, and those names and
        ' their nesting are the file layout, so renaming or regrouping an element changes what a
        ' reader of these files finds.
        writer.WriteStartElement("DATE")
        writer.WriteStartElement("FILE_CREATED")
        ' activation_date is a DateTime handed to WriteString, so VB converts it with the current
        ' culture's date-time format rather than the XML schema format WriteValue would use.
        writer.WriteString(activation_date)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("FILE")
        writer.WriteStartElement("NAME")
        ' Stores the full target path, folder included, inside the file itself.
        writer.WriteString(filename)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("MODEL")
        writer.WriteStartElement("TYPE")
        writer.WriteString(filename_quick)
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' FLOATS holds floats slots 0 to 15 followed by display_message_float slots 0 to 6. Some
        ' elements use WriteValue and others WriteString; for a numeric value WriteString first
        ' goes through VB's culture-sensitive string conversion, so on a system with a comma
        ' decimal separator those elements can take a different form from the WriteValue ones.
        writer.WriteStartElement("FLOATS")
        writer.WriteStartElement("MIN_BAR")
        writer.WriteValue(DM600_config.floats(0))
        writer.WriteEndElement()
        writer.WriteStartElement("MAX_BAR")
        writer.WriteValue(DM600_config.floats(1))
        writer.WriteEndElement()
        writer.WriteStartElement("MIN_PV")
        writer.WriteString(DM600_config.floats(2))
        writer.WriteEndElement()
        writer.WriteStartElement("MAX_PV")
        writer.WriteString(DM600_config.floats(3))
        writer.WriteEndElement()
        writer.WriteStartElement("SETPOINTA")
        writer.WriteString(DM600_config.floats(4))
        writer.WriteEndElement()
        writer.WriteStartElement("DEADBANDA")
        writer.WriteValue(DM600_config.floats(5))
        writer.WriteEndElement()
        writer.WriteStartElement("LOWBANDA")
        writer.WriteValue(DM600_config.floats(6))
        writer.WriteEndElement()
        writer.WriteStartElement("HIGH_BANDA")
        writer.WriteString(DM600_config.floats(7))
        writer.WriteEndElement()
        writer.WriteStartElement("SETPOINTB")
        writer.WriteValue(DM600_config.floats(8))
        writer.WriteEndElement()
        writer.WriteStartElement("DEADBANDB")
        writer.WriteValue(DM600_config.floats(9))
        writer.WriteEndElement()
        writer.WriteStartElement("LOWBANDB")
        writer.WriteString(DM600_config.floats(10))
        writer.WriteEndElement()
        writer.WriteStartElement("HIGHBANDB")
        writer.WriteString(DM600_config.floats(11))
        writer.WriteEndElement()
        writer.WriteStartElement("NO_AVG_LOGS")
        writer.WriteString(DM600_config.floats(12))
        writer.WriteEndElement()
        writer.WriteStartElement("TX_LOW")
        writer.WriteValue(DM600_config.floats(13))
        writer.WriteEndElement()
        writer.WriteStartElement("TX_HIGH")
        writer.WriteValue(DM600_config.floats(14))
        writer.WriteEndElement()
        writer.WriteStartElement("PRESET")
        writer.WriteString(DM600_config.floats(15))
        writer.WriteEndElement()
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

        writer.WriteEndElement()

        ' INTS stays open until after MESSAGE_6, so besides int slots 0 to 15 it also contains the
        ' alert, temperature, message-on, relay-message and message elements.
        writer.WriteStartElement("INTS")
        writer.WriteStartElement("DISPLAY_VARIABLES")
        writer.WriteValue(DM600_config.int(0))
        writer.WriteEndElement()
        writer.WriteStartElement("PRESET_SENSOR")
        writer.WriteValue(DM600_config.int(1))
        writer.WriteEndElement()
        writer.WriteStartElement("PRESSURE_UNITS")
        writer.WriteValue(DM600_config.int(2))
        writer.WriteEndElement()
        writer.WriteStartElement("DISPLAY_UPDATE_RATE")
        writer.WriteValue(DM600_config.int(3))
        writer.WriteEndElement()
        writer.WriteStartElement("DISPLY_MODE")
        writer.WriteValue(DM600_config.int(4))
        writer.WriteEndElement()
        writer.WriteStartElement("TIME_STAMP")
        writer.WriteValue(DM600_config.int(5))
        writer.WriteEndElement()
        writer.WriteStartElement("RELAYA_ACTION")
        writer.WriteValue(DM600_config.int(6))
        writer.WriteEndElement()
        writer.WriteStartElement("RELAYB_ACTION")
        writer.WriteValue(DM600_config.int(7))
        writer.WriteEndElement()
        writer.WriteStartElement("USER_CAL")
        writer.WriteValue(DM600_config.int(8))
        writer.WriteEndElement()
        writer.WriteStartElement("TEMP_UNITS")
        writer.WriteValue(DM600_config.int(9))
        writer.WriteEndElement()
        writer.WriteStartElement("NO_DEC_POINT")
        writer.WriteValue(DM600_config.int(10))
        writer.WriteEndElement()
        writer.WriteStartElement("ALERT_FLAG")
        writer.WriteValue(DM600_config.int(11))
        writer.WriteEndElement()
        writer.WriteStartElement("NULL_FLAG")
        writer.WriteValue(DM600_config.int(12))
        writer.WriteEndElement()
        writer.WriteStartElement("AVG_UPDATE_RATE")
        writer.WriteValue(DM600_config.int(13))
        writer.WriteEndElement()
        writer.WriteStartElement("BATT_ALERT")
        writer.WriteValue(DM600_config.int(14))
        writer.WriteEndElement()
        writer.WriteStartElement("TX_MODEL")
        writer.WriteValue(DM600_config.int(15))
        writer.WriteEndElement()

        ' ALERT0 to ALERT7 and TEMP_ON0 to TEMP_ON7 map one-to-one to slots 0 to 7, the same slots
        ' that alert_selection and temperature_selection expose.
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
        ' Element numbers are shifted by one against the array: MESSAGE_ON0 holds
        ' display_messageA_on(1) and MESSAGE_ON6 holds slot 7, so slot 0 is not written. The
        ' MESSAGEB_ON elements follow the same offset.
        writer.WriteStartElement("MESSAGE_ON0")
        writer.WriteValue(DM600_config.display_messageA_on(1))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_ON1")
        writer.WriteValue(DM600_config.display_messageA_on(2))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_ON2")
        writer.WriteValue(DM600_config.display_messageA_on(3))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_ON3")
        writer.WriteValue(DM600_config.display_messageA_on(4))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_ON4")
        writer.WriteValue(DM600_config.display_messageA_on(5))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGE_ON5")
        writer.WriteValue(DM600_config.display_messageA_on(6))
        writer.WriteEndElement()

        writer.WriteStartElement("MESSAGE_ON6")
        writer.WriteValue(DM600_config.display_messageA_on(7))
        writer.WriteEndElement()

        writer.WriteStartElement("MESSAGEB_ON0")
        writer.WriteValue(DM600_config.display_messageB_on(1))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGEB_ON1")
        writer.WriteValue(DM600_config.display_messageB_on(2))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGEB_ON2")
        writer.WriteValue(DM600_config.display_messageB_on(3))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGEB_ON3")
        writer.WriteValue(DM600_config.display_messageB_on(4))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGEB_ON4")
        writer.WriteValue(DM600_config.display_messageB_on(5))
        writer.WriteEndElement()
        writer.WriteStartElement("MESSAGEB_ON5")
        writer.WriteValue(DM600_config.display_messageB_on(6))
        writer.WriteEndElement()

        writer.WriteStartElement("MESSAGEB_ON6")
        writer.WriteValue(DM600_config.display_messageB_on(7))
        writer.WriteEndElement()

        ' Two slots each from relay_message_on_A and relay_message_on_B, indexes 0 and 1.
        writer.WriteStartElement("RELAYA_MESSAGE_0")
        writer.WriteValue(DM600_config.relay_message_on_A(0))
        writer.WriteEndElement()
        writer.WriteStartElement("RELAYA_MESSAGE_1")
        writer.WriteValue(DM600_config.relay_message_on_A(1))
        writer.WriteEndElement()
        writer.WriteStartElement("RELAYB_MESSAGE_0")
        writer.WriteValue(DM600_config.relay_message_on_B(0))
        writer.WriteEndElement()
        writer.WriteStartElement("RELAYB_MESSAGE_1")
        writer.WriteValue(DM600_config.relay_message_on_B(1))
        writer.WriteEndElement()

        ' MESSAGE_0 to MESSAGE_6 map directly to display_message slots 0 to 6, without the shift
        ' used by the message-on elements.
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

        ' Closes INTS.
        writer.WriteEndElement()

        ' PROFILE groups the title, the units, four input floats, four input bytes and the tag
        ' number; it is closed right after TAG.
        writer.WriteStartElement("PROFILE")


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
        ' ecodin_tag_number is a shared value outside DM600_config, so whatever it holds at save
        ' time is what gets stored.
        writer.WriteValue(ecodin_tag_number)
        writer.WriteEndElement()
        writer.WriteEndElement()

        ' LIN holds fp slots 0 to 43, written in descending element order.
        writer.WriteStartElement("LIN")
        Dim y As Decimal
        Dim z As Decimal

        ' i is the Byte declared at the top; y counts down from 44 to 1, and each element is named
        ' C followed by y and holds fp(y - 1). On the first pass i = 0 gives y = 44, z = fp(43)
        ' and element C44; the last pass gives C1 holding fp(0).
        For i = 0 To 43

            y = 44 - i
            ' y is Decimal, so VB converts y - 1 to an integer index, which is exact because y is
            ' always whole; z is Decimal too, so each value reaches WriteValue as a Decimal.
            z = DM600_config.fp(y - 1)

            writer.WriteStartElement("C" & y)
            writer.WriteValue(z)
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()

        ' The four CJ_PROFILE sections each wrap one value, fp slots 44 to 47, continuing right
        ' after the slots used by LIN, so fp needs at least 48 slots or the save drops into
        ' cancelled.
        writer.WriteStartElement("CJ_PROFILE_1")
        writer.WriteStartElement("CJ_1")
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

        ' Closes DataSet.
        writer.WriteEndElement()

        ' Close flushes the remaining output and releases the file; the method has to reach this
        ' point for the file to be complete.
        writer.Close()

        Exit Sub

cancelled:

        ' writer is Nothing when the failure came before it was created, for example in the dialog
        ' or with an unreachable quick-save folder; otherwise closing it releases the file handle,
        ' and whatever was already written stays on disk.
        If writer IsNot Nothing Then writer.Close()
        MessageBox.Show("Save did not work")
    End Sub

End Class
