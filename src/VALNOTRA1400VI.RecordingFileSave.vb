' Reads one frame of process data from the connected device, shows it in the form's labels and
' writes it as a log row, and saves the device configuration arrays to an XML file. start_scan
' pauses Timer1, calls the read handler, fetches the process data through Economy_DIN_Comms, and
' formats each value twice: once with units for a label and once as a bare string in the Data_
' fields that feed the logger. Save_VALNOTRA1605tc_Xml writes ecodin_float, ecodin_int,
' ECODIN_PROFILE_CONFIG and the tag number in a fixed element order, either silently to a quick
' folder or to a path chosen in a save dialog. The working-save button runs editorToconfig before
' the save, so the file holds the arrays as that call leaves them.
Imports System.IO
Imports System.Xml
Imports System.Text

Partial Public Class VALNOTRA1400VI
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs one scan: writes a header row to the log, reads and shows the process values, then logs
    ''' them. Timer1 is off for the whole scan and is turned back on at both exits. Timerscan is
    ''' turned on only when the scan reaches its normal end.
    ''' </summary>
    Private Sub start_scan()
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' A runtime error anywhere below jumps to Scan_Error. That handler restores the cursor and
        ' Timer1 but switches Timerscan off, so one failed scan stops further timed scans.
        On Error GoTo Scan_Error

        Dim Status As FT_ERRORS
        Dim ANALOG_UNITS As String

        ' Zero in ecodin_int(0) selects milliamps and any other value selects volts. The same test
        ' picks the unit on the ElectricalSignal label further down.
        If ecodin_int(0) = 0 Then
            ANALOG_UNITS = " mA"
        Else
            ANALOG_UNITS = " V"
        End If

        'Log header
        Logger.log("Event", "Signal" + ANALOG_UNITS, "Process", "Profile", "% Output_1", "% Output_2", "Signal Output_1", "Signal Output_2", "", "", "", True, Customise.VALNOTRA1400VI_MODEL, Customise.Supplier_Name)

        ToolStripButtonScan.ForeColor = Drawing.Color.Green

        ' The read button's handler runs first with a sender of 1 and no event args, before the
        ' process frame is requested.
        ToolStripButtonRead_Click(1, Nothing)

        ' Fills MY_ECODIN_PROCESS_DATA.PROCESS_DATA. Indices 0 to 10 are used below.
        Status = Economy_DIN_Comms.Command_READ_ECODIN_PROCESS(dserial, MY_ECODIN_PROCESS_DATA, 1)

        ' Labels and Data_ fields change only on FT_OK. The log call sits outside this block, so
        ' after a failed read it records whatever Data_1 to Data_7 held from the last good scan.
        If Status = FT_ERRORS.FT_OK Then

            'update the display
            ADC_COUNTS.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(0), "######0")
            If ecodin_int(0) = 0 Then
                ElectricalSignal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000") & " mA"
            Else
                ElectricalSignal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000") & " V"
            End If
            Data_1 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000")


            ProcessData.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.000") & " " & my_process_units
            ' The label uses three decimals, but the logged value uses one. For example, 12.3456
            ' shows as "12.346" on screen and is logged as "12.3". Data_3 below follows the same
            ' pattern.
            Data_2 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0")


            ' TrimEnd drops trailing whitespace from the profile units before they are appended.
            ' Process units above are appended unchanged.
            Profile_data.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.000") & " " & my_profile_units.TrimEnd()
            Data_3 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.0")

            percent_out.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.00") & " %"
            Data_4 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.00")

            percent_out_2.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(5), "###0.00") & " %"
            Data_5 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(5), "###0.00")

            mAOUT.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(6), "###0.000") & " mA"
            Data_6 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(6), "###0.000")

            mAOUT_2.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(7), "###0.000") & " mA"
            Data_7 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(7), "###0.000")


            ' Indices 8 to 10 are shown on screen only and get no Data_ field, so they never reach
            ' the log.
            mA_Signal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(8), "###0.000") & " mA"
            _20V_Signal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(9), "###0.000") & " V"

            _50V_signal.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(10), "###0.000") & " V"

        End If

        'log the data
        Logger.log(CStr(EventCount), Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, Customise.VALNOTRA1400VI_MODEL, Customise.Supplier_Name)
        ' EventCount fills the first log column. It goes up once for each scan that reaches this
        ' point, whether or not the read returned FT_OK.
        EventCount += 1
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub

Scan_Error:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Timerscan.Enabled = False

    End Sub
    ''' <summary>
    ''' Each of these key handlers passes the key's character code, as a decimal string, to TrapKey.
    ''' For example, 'A' becomes "65". TrapKey's result sets e.Handled, and a value of True stops
    ''' the text box from receiving the key.
    ''' </summary>
    Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub txtOut1ProcessLow_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub


    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = TrapKey(CStr(Asc(e.KeyChar)))
    End Sub

    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Me.Cursor = Cursors.WaitCursor
        ' editorToconfig runs before saving so the arrays written reflect its result.
        editorToconfig()
        ' Quick mode skips the dialog and writes to the quick folder, using the model string as
        ' the file name.
        Save_VALNOTRA1605tc_Xml(True, Customise.VALNOTRA1400VI_MODEL)
        Me.Cursor = Cursors.Default
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
    End Sub
    ''' <summary>
    ''' Blanks the same labels that start_scan fills.
    ''' </summary>
    Private Sub clear_process_data()
        ElectricalSignal.Text = ""
        ProcessData.Text = ""
        Profile_data.Text = ""
        percent_out.Text = ""
        percent_out_2.Text = ""
        mAOUT.Text = ""
        mAOUT_2.Text = ""
        ADC_COUNTS.Text = ""
        mA_Signal.Text = ""
        _20V_Signal.Text = ""
        _50V_signal.Text = ""
    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        System.Windows.Forms.MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

    '=================================================================================================================
    '
    ' Save the current configurations parameters etc to an Xml file
    '
    '=================================================================================================================
    Public Sub Save_VALNOTRA1605tc_Xml(ByVal quick As Boolean, ByVal filename_quick As String)

        ' Any error jumps to error_save, which closes the writer if it exists and reports failure.
        On Error GoTo error_save

        ' A Byte is enough for the loop index, which runs from 0 to 43.
        Dim index As Byte
        Dim config_filename As String
        Dim dataval As Decimal

        Dim LIN_number As Decimal

        Dim writer As XmlTextWriter

        Dim the_Folder_Name As New specialfolder

        Dim Now_Time As Date
        Now_Time = DateTime.Now
        Dim myXmlDocument = New System.Xml.XmlDocument()
        ' This initial value is never written out. The quick branch overwrites it, the dialog
        ' branch overwrites it on OK, and on cancel the method exits first.
        config_filename = VALNOTRA1605P_MODEL


        If quick = True Then

            ' With filename_quick "M", this gives <common app data>\<Supplier_Name>\USB Speed Link
            ' Data\USB_Link\quick\M.xml. Nothing here creates the folder, so a missing folder
            ' makes the writer constructor fail and leads to error_save.
            config_filename = the_Folder_Name.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data" + "\USB_Link\quick\" & filename_quick & ".xml"
        Else

            With Welcome.SaveFileDialog
                .Title = "Save File"
                .InitialDirectory = the_Folder_Name.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) + "\" + Supplier_Name + "\USB Speed Link Data" + "\USB_Link\Config"
                ' Both filter entries are identical. FilterIndex is 1-based, so the value 2
                ' selects the second entry.
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                ' The dialog opens on the last chosen file. A successful save updates
                ' config_apppath below, so the next dialog starts from that file.
                .FileName = config_apppath
                .FilterIndex = 2
                .RestoreDirectory = True
            End With

            ' On cancel the method shows a message and leaves before any file is opened, so an
            ' existing file is not touched.
            If Welcome.SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                config_filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName

            Else
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
        End If

        'now start to write an xml file to disk
        writer = New XmlTextWriter(config_filename, System.Text.Encoding.UTF8)
        ' Passing True writes standalone="yes" in the XML declaration. The indentation settings
        ' only change layout.
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2

        ' The document starts.
        writer.WriteStartElement("DataSet")

        ' Write info Data
        writer.WriteStartElement("DATE")


        writer.WriteStartElement("FILE_CREATED")
        ' CStr on a Date uses the current culture's format, so the FILE_CREATED text differs
        ' between machines.
        writer.WriteString(CStr(Now_Time))
        writer.WriteEndElement()

        writer.WriteEndElement()

        writer.WriteStartElement("FILE")
        writer.WriteStartElement("NAME")
        ' The full path of the file, as it was written, is stored inside the file.
        writer.WriteString(config_filename)
        writer.WriteEndElement()
        writer.WriteEndElement()

        'write the model number
        writer.WriteStartElement("MODEL")
        writer.WriteStartElement("TYPE")
        ' MODEL/TYPE holds filename_quick in both modes, not the name of the chosen file.
        writer.WriteString(filename_quick)
        writer.WriteEndElement()
        writer.WriteEndElement()


        'write a start tag for the floats
        writer.WriteStartElement("FLOATS")

        writer.WriteStartElement("PRESET_SENSOR")
        ' WriteValue formats numbers with XML invariant rules, while the CStr elements such as
        ' SENSOR_ERROR use the current culture. On a comma-decimal machine, 1.5 is written as
        ' "1.5" here but as "1,5" there.
        writer.WriteValue(ecodin_float(0))
        writer.WriteEndElement()

        writer.WriteStartElement("SENSOR_OFFSET")
        writer.WriteValue(ecodin_float(1))
        writer.WriteEndElement()

        writer.WriteStartElement("SENSOR_ERROR")
        writer.WriteString(CStr(ecodin_float(2)))
        writer.WriteEndElement()

        writer.WriteStartElement("SENSOR_LOW")
        writer.WriteString(CStr(ecodin_float(3)))
        writer.WriteEndElement()

        writer.WriteStartElement("SENSOR_HIGH")
        writer.WriteString(CStr(ecodin_float(4)))
        writer.WriteEndElement()

        writer.WriteStartElement("LOW_SIGNAL_OUT")
        writer.WriteValue(ecodin_float(5))
        writer.WriteEndElement()

        writer.WriteStartElement("HIGH_SIGNAL_OUT")
        writer.WriteValue(ecodin_float(6))
        writer.WriteEndElement()

        writer.WriteStartElement("LOW_RANGE")
        writer.WriteString(CStr(ecodin_float(7)))
        writer.WriteEndElement()

        writer.WriteStartElement("HIGH_RANGE")
        writer.WriteString(CStr(ecodin_float(8)))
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

        ' Closes FLOATS after 16 elements taken from ecodin_float indices 0 to 15 in order. INTS
        ' follows the same pattern with ecodin_int.
        writer.WriteEndElement()

        ' Write Ints Data
        writer.WriteStartElement("INTS")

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


        ' FILTER also appears under FLOATS. The parent element is what tells the two apart.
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

        'write the profile
        writer.WriteStartElement("PROFILE")


        writer.WriteStartElement("PROFILE_TITLE")
        writer.WriteString(ECODIN_PROFILE_CONFIG.title)
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_UNITS")
        writer.WriteString(ECODIN_PROFILE_CONFIG.units)
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_SIGNAL_LOW")
        writer.WriteValue(ECODIN_PROFILE_CONFIG.config_input_float(0))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_SIGNAL_HIGH")
        writer.WriteValue(ECODIN_PROFILE_CONFIG.config_input_float(1))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_PROCESS_LOW")
        writer.WriteString(CStr(ECODIN_PROFILE_CONFIG.config_input_float(2)))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_PROCESS_HIGH")
        writer.WriteString(CStr(ECODIN_PROFILE_CONFIG.config_input_float(3)))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_LIN_TYPE")
        writer.WriteValue(ECODIN_PROFILE_CONFIG.config_input_byte(0))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_LIN_ORDER")
        writer.WriteValue(ECODIN_PROFILE_CONFIG.config_input_byte(1))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_LIN_SEGMENTS")
        writer.WriteValue(ECODIN_PROFILE_CONFIG.config_input_byte(2))
        writer.WriteEndElement()

        writer.WriteStartElement("PROFILE_LIN_INPUT_TYPE")
        writer.WriteValue(ECODIN_PROFILE_CONFIG.config_input_byte(3))
        writer.WriteEndElement()

        writer.WriteStartElement("TAG")
        ' TAG sits inside PROFILE rather than in a section of its own.
        writer.WriteValue(ecodin_tag_number)
        writer.WriteEndElement()

        writer.WriteEndElement()

        'save 44 floating point cofficients
        writer.WriteStartElement("LIN")

        ' Coefficients are written in descending order, C44 down to C1. For example, index = 0
        ' writes C44 from fp(43), and index = 43 writes C1 from fp(0).
        For index = 0 To 43
            ' LIN_number is the coefficient number from 44 down to 1. It is used both in the
            ' element name (for example "C44") and, minus one, as the fp index.
            LIN_number = 44 - index
            dataval = ECODIN_PROFILE_CONFIG.fp(LIN_number - 1)
            writer.WriteStartElement("C" & CStr(LIN_number))
            ' fp(0) to fp(43) hold the coefficients and fp(44) to fp(47) hold the CJ values, so fp
            ' needs at least 48 entries. With fewer, indexing fails and control passes to
            ' error_save.
            writer.WriteValue(dataval)
            writer.WriteEndElement()
        Next

        writer.WriteEndElement()

        'save the 4 CJ profiles
        '44 - Cold junction temperature 1
        '45 -Cold junction temperature 2
        '46 -Cold junction temperature 3
        '47 -Cold junction temperature 4
        writer.WriteStartElement("CJ_PROFILE_1")
        writer.WriteStartElement("CJ_1")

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

        ' Closes the DataSet root opened at the start of the document.
        writer.WriteEndElement()

        'write out the file
        writer.Close()

        Exit Sub

error_save:
        ' Resume Next keeps a failure in the cleanup below from raising again inside the handler.
        On Error Resume Next
        ' writer is still Nothing if the constructor failed. If it failed later, closing keeps the
        ' elements already written, so the file can be left with a truncated DataSet.
        If writer IsNot Nothing Then writer.Close()
        MessageBox.Show("Save did not work")

    End Sub

End Class
