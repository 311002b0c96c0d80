' Runs one scan cycle of the device and saves its configuration to XML. start_scan reads process
' values through Command_READ_ECODIN_PROCESS, shows them in labels and hands a formatted row to
' Logger.log, using the shared Data_n fields and EventCount. Timer1 is paused while the device is
' read, and Timerscan is re-armed or stopped depending on how the scan ends.
' Save_VALNOTRA1605P_Xml writes ecodin_float, ecodin_int, ECODIN_PROFILE_CONFIG and
' ecodin_tag_number to a fixed-layout XML file, so editorToconfig has to fill them first, as the
' working-save button does.
Imports System
Imports System.IO
Imports System.Text
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Math
Imports System.Threading
Imports Microsoft.VisualBasic
Imports System.Diagnostics
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Xml.Schema

Partial Public Class VALNOTRA1605P
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One scan, with three ways out: a successful read and a failed status both reach no_read,
    ''' which keeps scanning, while a runtime error reaches no_read2, which stops it.
    ''' </summary>
    Private Sub start_scan()

        ' Keeps Timer1 from ticking during the read; every exit turns it back on.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' Any runtime error from here on jumps to no_read2, the only path that sets
        ' Timerscan.Enabled to False.
        On Error GoTo no_read2

        ' Sends the column titles with the flag True on every call, before the device is read; the
        ' data row further down goes with False.
        Logger.log("Event", "Signal", "Temperature", "% Output", "Signal Output", "", "", "", "", "", "", True, VALNOTRA1605P_MODEL, Supplier_Name)
        ToolStripButtonScan.ForeColor = Color.Green
        ' Calls the read button's handler directly, passing 1 as sender and no event args.
        ToolStripButtonRead_Click(1, Nothing)

        Dim s_error As FT_ERRORS
        ' The last argument is 1; PROCESS_DATA is only used below once the status is FT_OK.
        s_error = Command_READ_ECODIN_PROCESS(dserial, MY_ECODIN_PROCESS_DATA, 1)

        ' On a failed read the labels keep their old text and no row is logged.
        If s_error <> FT_ERRORS.FT_OK Then GoTo no_read

        ' PROCESS_DATA indexes used: 0 counts, 1 ohms, 2 degrees C, 3 percent, 4 mA, 6 trimmed mA;
        ' index 5 is not shown.
        ADC_COUNTS.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(0), "######0")
        ElectricalSiganl.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.00") & " Ohms"
        ' The log keeps one more decimal than the label: 123.4567 shows as "123.46 Ohms" and logs
        ' as "123.457".
        Data_1 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000")

        ' Fahrenheit is computed from the same reading, so 25.0 shows as "25.0 °C (77.0 °F)"
        ' because 25 * 1.8 + 32 = 77.
        ProcessData.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0") & " " & ChrW(176) & "C (" & Format((Convert.ToDouble(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)) * 1.8) + 32, "###0.0") & " " & ChrW(176) & "F)"
        Data_2 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0")

        percent_out.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.00") & " %"
        Data_3 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.00")

        mAOUT.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.000") & " mA"
        Data_4 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.000")

        ' Trimmed mA is only displayed; its log column Data_5 is blanked.
        TrimmedmA.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(6), "###0.000") & " mA"
        Data_5 = ""

        ' Data_6 to Data_8 are shared fields, so blanking them keeps stale text out of the row;
        ' Data_9 and Data_10 go to the log as they stand.
        Data_6 = ""
        Data_7 = ""
        Data_8 = ""

        Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1605P_MODEL, Supplier_Name)

        ' EventCount goes up on every logged row.
        EventCount = EventCount + 1
' Reached on success and on a non-OK status alike; Timerscan stays on, so scanning continues.
no_read:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub

' Runtime error path: the cursor and Timer1 are restored, but Timerscan is stopped until something
' re-enables it.
no_read2:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False
        MessageBox.Show("Scan stopped: " & Err.Description)

    End Sub

    ''' <summary>
    ''' A True result from TrapKey marks the keystroke handled, so the text box never receives that
    ''' character; all four handlers apply the same rule.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub


    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub


    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

        ' The load button turns red before the save and again after it.
        ToolStripButton1WorkingLoad.ForeColor = Color.Red

        Me.Cursor = Cursors.WaitCursor
        ' Runs before the save, because Save_VALNOTRA1605P_Xml writes ecodin_float, ecodin_int and
        ' ECODIN_PROFILE_CONFIG as they stand.
        Call editorToconfig()
        ' Quick save: the file is named after VALNOTRA1605P_MODEL.
        Call Save_VALNOTRA1605P_Xml(True, VALNOTRA1605P_MODEL)
        Me.Cursor = Cursors.Default
        ToolStripButton1WorkingLoad.ForeColor = Color.Red


    End Sub
#Region "process"

    ''' <summary>
    ''' Blanks five readout labels; TrimmedmA is not among them and keeps its last text.
    ''' </summary>
    Private Sub clear_process_data()

        ElectricalSiganl.Text = ""
        ProcessData.Text = ""
        percent_out.Text = ""
        mAOUT.Text = ""
        ADC_COUNTS.Text = ""

    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click

        System.Windows.Forms.MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")

    End Sub

#End Region


#Region "read/save Xml config"

    ''' <summary>
    ''' quick=True writes straight to the quick folder under filename_quick, and quick=False asks
    ''' for a path; in both cases filename_quick also becomes the MODEL/TYPE text.
    ''' </summary>
    Sub Save_VALNOTRA1605P_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' Save the config to xml

        Dim config_document As New XmlDocument

        Dim File_name As String

        Dim today As DateTime
        Dim special As New specialfolder

        today = DateTime.Now


        ' Errors from the dialog, from opening the file or from any write jump to save_failed.
        On Error GoTo save_failed

        ' These three are used only by the LIN loop; Byte is enough for v_count, which runs 0 to
        ' 43.
        Dim Id As Decimal
        Dim value As Decimal
        Dim v_count As Byte


        File_name = VALNOTRA1605P_MODEL

        If quick = True Then
            ' For filename_quick "X" the path ends in "\USB_Link\quick\X.xml"; if that folder does
            ' not exist, opening the writer fails and control goes to save_failed.
            File_name = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else


            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.InitialDirectory = special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Config"
            ' The two filter entries are identical, and FilterIndex is 1-based, so 2 selects the
            ' second.
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.SaveFileDialog.FileName = config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True

            If Welcome.SaveFileDialog.ShowDialog() = DialogResult.OK Then
                File_name = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                ' Cancelling leaves any existing file untouched, because the writer is never
                ' created.
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If


        End If

        'Create an output Xml file with a header
        Dim FILE_WRITER = New XmlTextWriter(File_name, System.Text.Encoding.UTF8)
        ' The XmlTextWriter constructor creates or overwrites the file; True writes
        ' standalone="yes" in the declaration.
        FILE_WRITER.WriteStartDocument(True)
        FILE_WRITER.Formatting = Formatting.Indented
        FILE_WRITER.Indentation = 2

        '//
        '// Output a file details node.
        '//
        FILE_WRITER.WriteStartElement("DataSet")

        '//
        '// Output a file date node.
        '//
        FILE_WRITER.WriteStartElement("DATE")
        FILE_WRITER.WriteStartElement("FILE_CREATED")
        ' WriteString receives the DateTime through VB's implicit string conversion, so the text
        ' follows the current culture rather than the XML date format.
        FILE_WRITER.WriteString(today)
        FILE_WRITER.WriteEndElement()
        FILE_WRITER.WriteEndElement()
        '//
        '// Output a file info node.
        '//
        FILE_WRITER.WriteStartElement("FILE")
        FILE_WRITER.WriteStartElement("NAME")
        ' Stores the full path, not only the file name.
        FILE_WRITER.WriteString(File_name)
        FILE_WRITER.WriteEndElement()
        FILE_WRITER.WriteEndElement()

        '//
        '// Output a model info node.
        '//
        FILE_WRITER.WriteStartElement("MODEL")
        '// Output the model type
        FILE_WRITER.WriteStartElement("TYPE")
        FILE_WRITER.WriteString(filename_quick)
        FILE_WRITER.WriteEndElement()
        FILE_WRITER.WriteEndElement()

        '//
        '// Output a floating point node.
        '//
        FILE_WRITER.WriteStartElement("FLOATS")

        '// Output preset sensor value
        FILE_WRITER.WriteStartElement("PRESET_SENSOR")
        ' FLOATS holds ecodin_float(0) to (15) in index order; some elements use WriteValue and
        ' others WriteString.
        FILE_WRITER.WriteValue(ecodin_float(0))
        FILE_WRITER.WriteEndElement()

        '// Output sensor offset value
        FILE_WRITER.WriteStartElement("SENSOR_OFFSET")
        FILE_WRITER.WriteValue(ecodin_float(1))
        FILE_WRITER.WriteEndElement()

        '// Output sensor error value
        FILE_WRITER.WriteStartElement("SENSOR_ERROR")
        ' WriteString takes the value through VB's implicit string conversion, which follows the
        ' current culture for numbers, while WriteValue formats it by XML rules.
        FILE_WRITER.WriteString(ecodin_float(2))
        FILE_WRITER.WriteEndElement()

        '// Output sensor low value
        FILE_WRITER.WriteStartElement("SENSOR_LOW")
        FILE_WRITER.WriteString(ecodin_float(3))
        FILE_WRITER.WriteEndElement()

        '// Output sensor high value
        FILE_WRITER.WriteStartElement("SENSOR_HIGH")
        FILE_WRITER.WriteString(ecodin_float(4))
        FILE_WRITER.WriteEndElement()

        '// Output low signal value
        FILE_WRITER.WriteStartElement("LOW_SIGNAL_OUT")
        FILE_WRITER.WriteValue(ecodin_float(5))
        FILE_WRITER.WriteEndElement()


        '// Output high signal value
        FILE_WRITER.WriteStartElement("HIGH_SIGNAL_OUT")
        FILE_WRITER.WriteValue(ecodin_float(6))
        FILE_WRITER.WriteEndElement()

        '// Output low range value
        FILE_WRITER.WriteStartElement("LOW_RANGE")
        FILE_WRITER.WriteString(ecodin_float(7))
        FILE_WRITER.WriteEndElement()

        '// Output high range value
        FILE_WRITER.WriteStartElement("HIGH_RANGE")
        FILE_WRITER.WriteString(ecodin_float(8))
        FILE_WRITER.WriteEndElement()


        '// Output error signal value
        FILE_WRITER.WriteStartElement("ERROR_SIGNAL")
        FILE_WRITER.WriteValue(ecodin_float(9))
        FILE_WRITER.WriteEndElement()

        '// Output fixed signal value
        FILE_WRITER.WriteStartElement("FIXED_SIGNAL")
        FILE_WRITER.WriteValue(ecodin_float(10))
        FILE_WRITER.WriteEndElement()

        '// Output filter signal value
        FILE_WRITER.WriteStartElement("FILTER")
        ' A FILTER element also appears under INTS; only the parent element tells the two apart.
        FILE_WRITER.WriteValue(ecodin_float(11))
        FILE_WRITER.WriteEndElement()

        '// Output low trim value
        FILE_WRITER.WriteStartElement("LOW_TRIM")
        FILE_WRITER.WriteValue(ecodin_float(12))
        FILE_WRITER.WriteEndElement()

        '// Output high trim value
        FILE_WRITER.WriteStartElement("HIGH_TRIM")
        FILE_WRITER.WriteValue(ecodin_float(13))
        FILE_WRITER.WriteEndElement()


        FILE_WRITER.WriteStartElement("FLOAT_1")
        FILE_WRITER.WriteValue(ecodin_float(14))
        FILE_WRITER.WriteEndElement()

        '// Output float_2 value
        FILE_WRITER.WriteStartElement("FLOAT_2")
        FILE_WRITER.WriteValue(ecodin_float(15))
        FILE_WRITER.WriteEndElement()
        FILE_WRITER.WriteEndElement()


        ' INTS holds ecodin_int(0) to (15) in index order, named SENSOR through INT_7.
        FILE_WRITER.WriteStartElement("INTS")

        '// Output sensor
        FILE_WRITER.WriteStartElement("SENSOR")
        FILE_WRITER.WriteValue(ecodin_int(0))
        FILE_WRITER.WriteEndElement()

        '// Output sensor type
        FILE_WRITER.WriteStartElement("SENSOR_TYPE")
        FILE_WRITER.WriteValue(ecodin_int(1))
        FILE_WRITER.WriteEndElement()

        '// Output sensor preset
        FILE_WRITER.WriteStartElement("SENSOR_PRESET")
        FILE_WRITER.WriteValue(ecodin_int(2))
        FILE_WRITER.WriteEndElement()

        '// Output fixed cj
        FILE_WRITER.WriteStartElement("FIXED_CJ")
        FILE_WRITER.WriteValue(ecodin_int(3))
        FILE_WRITER.WriteEndElement()

        '// Output filter
        FILE_WRITER.WriteStartElement("FILTER")
        FILE_WRITER.WriteValue(ecodin_int(4))
        FILE_WRITER.WriteEndElement()

        '// Output process
        FILE_WRITER.WriteStartElement("PROCESS")
        FILE_WRITER.WriteValue(ecodin_int(5))
        FILE_WRITER.WriteEndElement()

        '// Output output
        FILE_WRITER.WriteStartElement("OUTPUT")
        FILE_WRITER.WriteValue(ecodin_int(6))
        FILE_WRITER.WriteEndElement()

        '// Output signal preset
        FILE_WRITER.WriteStartElement("SIGNAL_PRESET")
        FILE_WRITER.WriteValue(ecodin_int(7))
        FILE_WRITER.WriteEndElement()

        '// Output button
        FILE_WRITER.WriteStartElement("BUTTON")
        FILE_WRITER.WriteValue(ecodin_int(8))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("INT_1")
        FILE_WRITER.WriteValue(ecodin_int(9))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("INT_2")
        FILE_WRITER.WriteValue(ecodin_int(10))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("INT_3")
        FILE_WRITER.WriteValue(ecodin_int(11))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("INT_4")
        FILE_WRITER.WriteValue(ecodin_int(12))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("INT_5")
        FILE_WRITER.WriteValue(ecodin_int(13))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("INT_6")
        FILE_WRITER.WriteValue(ecodin_int(14))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("INT_7")
        FILE_WRITER.WriteValue(ecodin_int(15))
        FILE_WRITER.WriteEndElement()
        FILE_WRITER.WriteEndElement()

        '// Output profile node.
        '//
        FILE_WRITER.WriteStartElement("PROFILE")

        ' The title and units strings are written as text, with no conversion.
        FILE_WRITER.WriteStartElement("PROFILE_TITLE")
        FILE_WRITER.WriteString(ECODIN_PROFILE_CONFIG.title)
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("PROFILE_UNITS")
        FILE_WRITER.WriteString(ECODIN_PROFILE_CONFIG.units)
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("PROFILE_SIGNAL_LOW")
        FILE_WRITER.WriteValue(ECODIN_PROFILE_CONFIG.config_input_float(0))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("PROFILE_SIGNAL_HIGH")
        FILE_WRITER.WriteValue(ECODIN_PROFILE_CONFIG.config_input_float(1))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("PROFILE_PROCESS_LOW")
        FILE_WRITER.WriteString(ECODIN_PROFILE_CONFIG.config_input_float(2))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("PROFILE_PROCESS_HIGH")
        FILE_WRITER.WriteString(ECODIN_PROFILE_CONFIG.config_input_float(3))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("PROFILE_LIN_TYPE")
        FILE_WRITER.WriteValue(ECODIN_PROFILE_CONFIG.config_input_byte(0))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("PROFILE_LIN_ORDER")
        FILE_WRITER.WriteValue(ECODIN_PROFILE_CONFIG.config_input_byte(1))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("PROFILE_LIN_SEGMENTS")
        FILE_WRITER.WriteValue(ECODIN_PROFILE_CONFIG.config_input_byte(2))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("PROFILE_LIN_INPUT_TYPE")
        FILE_WRITER.WriteValue(ECODIN_PROFILE_CONFIG.config_input_byte(3))
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("TAG")
        ' TAG sits inside PROFILE, which is closed on the next line.
        FILE_WRITER.WriteValue(ecodin_tag_number)
        FILE_WRITER.WriteEndElement()
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("LIN")
        ' Writes the 44 points in reverse: v_count 0 gives Id 44 and writes fp(43) as C44, and
        ' v_count 43 gives Id 1 and writes fp(0) as C1.
        For v_count = 0 To 43
            Id = CType(44 - v_count, Decimal)
            ' Each fp entry is converted to Decimal; if an entry cannot convert, the error jumps
            ' to save_failed partway through the LIN block.
            value = ECODIN_PROFILE_CONFIG.fp(CType(Id - 1, Integer))
            FILE_WRITER.WriteStartElement("C" & CType(Id, String))
            FILE_WRITER.WriteValue(value)
            FILE_WRITER.WriteEndElement()
        Next
        FILE_WRITER.WriteEndElement()

        ' fp(44) to fp(47) each go into their own CJ_PROFILE_n wrapper, so fp must hold at least
        ' 48 entries.
        FILE_WRITER.WriteStartElement("CJ_PROFILE_1")

        FILE_WRITER.WriteStartElement("CJ_1")
        FILE_WRITER.WriteValue(ECODIN_PROFILE_CONFIG.fp(44))
        FILE_WRITER.WriteEndElement()
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("CJ_PROFILE_2")
        FILE_WRITER.WriteStartElement("CJ_2")
        FILE_WRITER.WriteValue(ECODIN_PROFILE_CONFIG.fp(45))
        FILE_WRITER.WriteEndElement()
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("CJ_PROFILE_3")
        FILE_WRITER.WriteStartElement("CJ_3")
        FILE_WRITER.WriteValue(ECODIN_PROFILE_CONFIG.fp(46))
        FILE_WRITER.WriteEndElement()
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteStartElement("CJ_PROFILE_4")
        FILE_WRITER.WriteStartElement("CJ_4")
        FILE_WRITER.WriteValue(ECODIN_PROFILE_CONFIG.fp(47))
        FILE_WRITER.WriteEndElement()
        FILE_WRITER.WriteEndElement()

        FILE_WRITER.WriteEndElement()

        ' Closing flushes the buffered XML and releases the file; before this the file may hold
        ' only part of the output.
        FILE_WRITER.Close()

        Exit Sub

' The file keeps whatever was written before the error.
save_failed:

        ' Stops a failing Close from raising the error again inside the handler.
        On Error Resume Next
        ' If the constructor itself failed, FILE_WRITER is still Nothing and there is nothing to
        ' close.
        If FILE_WRITER IsNot Nothing Then FILE_WRITER.Close()
        MessageBox.Show("Save did not work")


    End Sub


#End Region

End Class
