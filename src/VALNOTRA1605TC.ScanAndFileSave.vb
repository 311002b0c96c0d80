' Polls the transmitter for live process values, shows them on the form and appends each reading
' to a log, and saves the module configuration as an XML file. start_scan reads the device,
' formats each value twice (a label string and a Data_n log field), then sets the timers for the
' next pass. Save_VALNOTRA1605tc_Xml reads the shared arrays ecodin_float and ecodin_int,
' ECODIN_PROFILE_CONFIG and ecodin_tag_number, and writes them in a fixed element order. The
' quick-save button runs editorToconfig before the save, so whatever it puts into those arrays is
' what lands in the file.
Imports SysaRex.XML_file_Handler
Imports System.IO
Imports System.Xml
Partial Public Class VALNOTRA1605TC
    Inherits System.Windows.Forms.Form


    Private Sub start_scan()

        ' Timer1 is held off while the scan runs. Both the normal exit and the error exit turn it
        ' back on.
        Timer1.Enabled = False
        Cursor = Cursors.WaitCursor


        ' Any runtime error from here on jumps to scan_error. That path stops Timerscan, so
        ' scanning halts until it is started again.
        On Error GoTo scan_error
        ' Passes the column titles with the flag set to True. The data line further down passes
        ' the same flag as False.
        Logger.log("Event", "Signal", "Temperature", "% Output", "Signal Output", "", "", "", "", "", "", True, VALNOTRA1605TC_MODEL, Supplier_Name)


        ToolStripButtonScan.ForeColor = Color.Green


        ' Calls the read button's handler directly, with 1 as the sender and no event arguments,
        ' before the process data is fetched.
        ToolStripButtonRead_Click(1, Nothing)


        Dim RT As FT_ERRORS


        ' If the read fails, the labels and Data_1 to Data_4 keep their previous values and no
        ' log line is written.
        RT = Command_READ_ECODIN_PROCESS(dserial, MY_ECODIN_PROCESS_DATA, 1)
        If (RT = FT_ERRORS.FT_OK) Then
            ' The "######0" format rounds to a whole count, so 1234.6 is shown as 1235.
            ADC_COUNTS.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(0), "######0")
            ElectricalSiganl.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.00") & " mV"
            ' The log field keeps three decimals while the label shows two. For 12.3456 the label
            ' reads "12.35 mV" and the log gets "12.346".
            Data_1 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000")
            ' Fahrenheit is derived as C × 1.8 + 32. For 25 the label reads "25.0 °C (77.0 °F)".
            ProcessData.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0") & " °C (" & Format((Convert.ToDouble(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32), "###0.0") & " °F)"
            Data_2 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0")
            percent_out.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.00") & " %"
            Data_3 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.00")
            mAOUT.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.000") & " mA"
            Data_4 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.000")
            ' PROCESS_DATA(5) is not shown here. The trimmed output comes from index 6 and is
            ' displayed only, not logged.
            TrimmedmA.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(6), "###0.000") & " mA"

            ' Data_5 to Data_8 are blanked so those log columns stay empty for this model.
            Data_5 = ""
            Data_6 = ""
            Data_7 = ""
            Data_8 = ""
            ' This runs only when the read succeeded. Data_9 and Data_10 are never set in this
            ' routine.
            Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, VALNOTRA1605TC_MODEL, Supplier_Name)
            ' The count advances only with a logged reading, so event numbers stay consecutive with
            ' the log lines.
            EventCount = EventCount + 1
        End If

        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Re-enabling Timerscan only on a clean exit lets the next tick run another scan.
        Timerscan.Enabled = True
        Exit Sub


    scan_error:
        Timer1.Enabled = True
        Cursor = Cursors.Default
        ' Leaving Timerscan off here ends the repeating scan after the first error.
        Timerscan.Enabled = False
        MessageBox.Show("Scan stopped: " & Err.Description)

    End Sub

    ''' <summary>
    ''' Each of these four handlers passes the key's character code to TrapKey. When TrapKey returns
    ''' True, Handled stops the text box from taking the character.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        ' editorToconfig runs before the write so the saved file holds the values currently in the
        ' editor.
        editorToconfig()
        ' A quick save writes to the quick folder under VALNOTRA1605TC_MODEL with no dialog.
        Save_VALNOTRA1605tc_Xml(True, VALNOTRA1605TC_MODEL)

        Me.Cursor = Cursors.Default
        ToolStripButton1WorkingLoad.ForeColor = Color.Red

    End Sub

    Private Sub clear_process_data()

        ElectricalSiganl.Text = ""
        ProcessData.Text = ""
        ColdJunction.Text = ""
        percent_out.Text = ""
        mAOUT.Text = ""
        ADC_COUNTS.Text = ""


    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")

    End Sub

    ''' <summary>
    ''' When quick is True, the file goes to a fixed folder and filename_quick names it, e.g.
    ''' "...\USB_Link\quick\&lt;model&gt;.xml". When quick is False, a dialog picks the path.
    ''' filename_quick is also written as the MODEL/TYPE value in both cases.
    ''' </summary>
    Public Sub Save_VALNOTRA1605tc_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        On Error GoTo fin
        Dim pos As Byte
        Dim i As Decimal
        Dim xml As XmlDocument
        Dim filename As String
        Dim myDateTime As DateTime
        Dim specialfolder As New specialfolder
        Dim fp As Decimal
        myDateTime = Date.Now()

        xml = New XmlDocument
        filename = VALNOTRA1605P_MODEL

        If (quick = True) Then
            filename = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

        Else

            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.InitialDirectory = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Config"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.SaveFileDialog.FileName = CONFIG_APPPATH
            ' FilterIndex is 1-based, so 2 selects the second entry in the filter string.
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True

            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filename = Welcome.SaveFileDialog.FileName
                ' Storing the chosen path in CONFIG_APPPATH makes it the preset file name the next
                ' time this dialog opens.
                Globals.CONFIG_APPPATH = Welcome.SaveFileDialog.FileName
            Else
                MessageBox.Show("File save abandoned")
                ' Cancelling leaves before any file is opened, so nothing on disk changes.
                Exit Sub
            End If

        End If
        'Create an XmlTextWriter for the file.
        Dim writer As New XmlTextWriter(filename, System.Text.Encoding.UTF8)

        ' Writes the XML declaration with standalone="yes". It must come before the root element.
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2

        ' DataSet is the root element and is closed just before writer.Close. Every
        ' WriteStartElement below is paired with a WriteEndElement, so the sections nest in the
        ' order written.
        writer.WriteStartElement("DataSet")
        'date and time
        writer.WriteStartElement("DATE")
        writer.WriteStartElement("FILE_CREATED")
        ' The date becomes text through VB's implicit conversion, so its layout follows the
        ' current culture settings.
        writer.WriteString(myDateTime)
        writer.WriteEndElement()
        writer.WriteEndElement()

        'File
        writer.WriteStartElement("FILE")
        'name
        writer.WriteStartElement("NAME")
        ' The full path is stored, not just the file name.
        writer.WriteString(filename)
        writer.WriteEndElement()
        writer.WriteEndElement()

        'Model
        writer.WriteStartElement("MODEL")
        writer.WriteStartElement("TYPE")
        writer.WriteString(filename_quick)
        writer.WriteEndElement()
        writer.WriteEndElement()

        'floats
        writer.WriteStartElement("FLOATS")
        ' The FLOATS children follow ecodin_float indexes 0 to 15 in order. A reader that maps by
        ' position depends on this order.
        writer.WriteStartElement("PRESET_SENSOR")
        writer.WriteValue(ecodin_float(0))
        writer.WriteEndElement()

        'sensor offset
        writer.WriteStartElement("SENSOR_OFFSET")
        writer.WriteValue(ecodin_float(1))
        writer.WriteEndElement()

        'sensor error
        writer.WriteStartElement("SENSOR_ERROR")
        writer.WriteString(ecodin_float(2))
        writer.WriteEndElement()

        writer.WriteStartElement("SENSOR_LOW")
        writer.WriteString(ecodin_float(3))
        writer.WriteEndElement()

        writer.WriteStartElement("SENSOR_HIGH")
        writer.WriteString(ecodin_float(4))
        writer.WriteEndElement()

        writer.WriteStartElement("LOW_SIGNAL_OUT")
        writer.WriteValue(ecodin_float(5))
        writer.WriteEndElement()

        writer.WriteStartElement("HIGH_SIGNAL_OUT")
        writer.WriteValue(ecodin_float(6))
        writer.WriteEndElement()

        writer.WriteStartElement("LOW_RANGE")
        writer.WriteString(ecodin_float(7))
        writer.WriteEndElement()

        writer.WriteStartElement("HIGH_RANGE")
        writer.WriteString(ecodin_float(8))
        writer.WriteEndElement()

        writer.WriteStartElement("ERROR_SIGNAL")
        writer.WriteValue(ecodin_float(9))
        writer.WriteEndElement()

        writer.WriteStartElement("FIXED_SIGNAL")
        writer.WriteValue(ecodin_float(10))
        writer.WriteEndElement()

        writer.WriteStartElement("FILTER")
        writer.WriteValue(ecodin_float(11))
        writer.WriteEndElement()

        writer.WriteStartElement("LOW_TRIM")
        writer.WriteValue(ecodin_float(12))
        writer.WriteEndElement()

        writer.WriteStartElement("HIGH_TRIM")
        writer.WriteValue(ecodin_float(13))
        writer.WriteEndElement()

        writer.WriteStartElement("FLOAT_1")
        writer.WriteValue(ecodin_float(14))
        writer.WriteEndElement()

        writer.WriteStartElement("FLOAT_2")
        writer.WriteValue(ecodin_float(15))
        writer.WriteEndElement()

        writer.WriteEndElement()


        'ints
        writer.WriteStartElement("INTS")
        ' The INTS children follow ecodin_int indexes 0 to 15. The FILTER element here has the
        ' same name as one under FLOATS, but a different parent.
        writer.WriteStartElement("SENSOR")
        writer.WriteValue(ecodin_int(0))
        writer.WriteEndElement()

        writer.WriteStartElement("SENSOR_TYPE")
        writer.WriteValue(ecodin_int(1))
        writer.WriteEndElement()

        writer.WriteStartElement("SENSOR_PRESET")
        writer.WriteValue(ecodin_int(2))
        writer.WriteEndElement()


        writer.WriteStartElement("FIXED_CJ")
        writer.WriteValue(ecodin_int(3))
        writer.WriteEndElement()

        writer.WriteStartElement("FILTER")
        writer.WriteValue(ecodin_int(4))
        writer.WriteEndElement()

        writer.WriteStartElement("PROCESS")
        writer.WriteValue(ecodin_int(5))
        writer.WriteEndElement()

        writer.WriteStartElement("OUTPUT")
        writer.WriteValue(ecodin_int(6))
        writer.WriteEndElement()

        writer.WriteStartElement("SIGNAL_PRESET")
        writer.WriteValue(ecodin_int(7))
        writer.WriteEndElement()

        writer.WriteStartElement("BUTTON")
        writer.WriteValue(ecodin_int(8))
        writer.WriteEndElement()

        writer.WriteStartElement("INT_1")
        writer.WriteValue(ecodin_int(9))
        writer.WriteEndElement()

        writer.WriteStartElement("INT_2")
        writer.WriteValue(ecodin_int(10))
        writer.WriteEndElement()

        writer.WriteStartElement("INT_3")
        writer.WriteValue(ecodin_int(11))
        writer.WriteEndElement()

        writer.WriteStartElement("INT_4")
        writer.WriteValue(ecodin_int(12))
        writer.WriteEndElement()

        writer.WriteStartElement("INT_5")
        writer.WriteValue(ecodin_int(13))
        writer.WriteEndElement()

        writer.WriteStartElement("INT_6")
        writer.WriteValue(ecodin_int(14))
        writer.WriteEndElement()

        writer.WriteStartElement("INT_7")
        writer.WriteValue(ecodin_int(15))
        writer.WriteEndElement()

        writer.WriteEndElement()

        'PROFILE_CONFIG profile
        writer.WriteStartElement("PROFILE")
        writer.WriteStartElement("PROFILE_TITLE")
        writer.WriteString(ECODIN_PROFILE_CONFIG.title)
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_UNITS")
        writer.WriteString(ECODIN_PROFILE_CONFIG.units)
        writer.WriteEndElement()


        writer.WriteStartElement("PROFILE_SIGNAL_LOW")
        ' The profile's first two input floats are the signal range and the next two are the
        ' process range.
        writer.WriteValue((ECODIN_PROFILE_CONFIG.config_input_float(0)))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_SIGNAL_HIGH")
        writer.WriteValue((ECODIN_PROFILE_CONFIG.config_input_float(1)))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_PROCESS_LOW")
        writer.WriteString((ECODIN_PROFILE_CONFIG.config_input_float(2)))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_PROCESS_HIGH")
        writer.WriteString((ECODIN_PROFILE_CONFIG.config_input_float(3)))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_LIN_TYPE")
        writer.WriteValue((ECODIN_PROFILE_CONFIG.config_input_byte(0)))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_LIN_ORDER")
        writer.WriteValue((ECODIN_PROFILE_CONFIG.config_input_byte(1)))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_LIN_SEGMENTS")
        writer.WriteValue((ECODIN_PROFILE_CONFIG.config_input_byte(2)))
        writer.WriteEndElement()
        writer.WriteStartElement("PROFILE_LIN_INPUT_TYPE")
        writer.WriteValue((ECODIN_PROFILE_CONFIG.config_input_byte(3)))
        writer.WriteEndElement()
        writer.WriteStartElement("TAG")
        ' The tag number is written inside PROFILE, after the four byte settings.
        writer.WriteValue(ecodin_tag_number)
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("LIN")
        ' Counts down so the table is written from C44 to C1. For pos = 0, i = 44 and fp(43) goes
        ' to C44. For pos = 43, i = 1 and fp(0) goes to C1. Together these cover fp(0) to fp(43).
        For pos = 0 To 43
            i = 44 - pos

            fp = ECODIN_PROFILE_CONFIG.fp(i - 1)
            writer.WriteStartElement("C" & i)
            writer.WriteValue(fp)
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()

        writer.WriteStartElement("CJ_PROFILE_1")
        writer.WriteStartElement("CJ_1")
        ' fp(44) to fp(47) follow the 44-point table, one value in each CJ_PROFILE section.
        writer.WriteValue(ECODIN_PROFILE_CONFIG.fp(44))
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("CJ_PROFILE_2")
        writer.WriteStartElement("CJ_2")
        writer.WriteValue(ECODIN_PROFILE_CONFIG.fp(45))
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("CJ_PROFILE_3")
        writer.WriteStartElement("CJ_3")
        writer.WriteValue(ECODIN_PROFILE_CONFIG.fp(46))
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteStartElement("CJ_PROFILE_4")
        writer.WriteStartElement("CJ_4")
        writer.WriteValue(ECODIN_PROFILE_CONFIG.fp(47))
        writer.WriteEndElement()
        writer.WriteEndElement()

        writer.WriteEndElement()

        ' Close flushes the buffered output and releases the file. Without it the document may be
        ' incomplete on disk.
        writer.Close()

        Exit Sub
' Errors anywhere in the save land here. A file that was already opened keeps whatever was written
' before the failure.
fin:
        ' Resume Next keeps a failure inside Close from raising a second error before the message
        ' is shown.
        On Error Resume Next
        If writer IsNot Nothing Then writer.Close()
        MessageBox.Show("Save did not work")

    End Sub
End Class
