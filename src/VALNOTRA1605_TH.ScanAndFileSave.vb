' Takes one reading from the device into the form's labels and the logger, filters keys typed into
' the process text boxes, and writes the current configuration arrays to an XML file. start_scan
' turns Timer1 off, reads process data, formats each PROCESS_DATA entry into a label and a Data_
' string, and logs them. It then turns Timer1 back on on every exit path, but turns Timerscan on
' only after a successful read. Save_VALNOTRA1605P_Xml writes ecodin_float, ecodin_int,
' ECODIN_PROFILE_CONFIG and ecodin_tag_number in a fixed element layout. The working-save button
' calls editorToconfig first, so the file holds what the editor shows.
Imports system.data.oledb
Imports System.Xml
Imports System.Text
Imports System.IO
Imports System.Threading
Partial Public Class VALNOTRA1605_TH
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Both exits restore the cursor and turn Timer1 back on. Only the success path enables
   ''' Timerscan, so a failed read leaves it disabled.
   ''' </summary>
   Private Sub start_scan()
      Timer1.Enabled = False
      Me.Cursor = Cursors.WaitCursor

      ' Any runtime error, whether from the device call, formatting or the logger, lands on l0 and
      ' ends the same way as a failed device status.
      On Error GoTo l0

      ' Passes column titles with the flag True. The per-reading call further down passes False.
      Logger.log("Event", "Signal", "Temperature", "% Output", "Signal Output", "", "", "", "", "", "", True, Customise.VALNOTRA1605TH_MODEL, Customise.Supplier_Name)
      ToolStripButtonScan.ForeColor = Color.Green

      ' Runs the Read button's click handler directly, with 1 as sender and no event args, before
      ' process data is fetched.
      ToolStripButtonRead_Click(1, Nothing)

      ' On any status other than FT_OK the labels keep the values from the previous successful
      ' read, since nothing here clears them.
      If Command_READ_ECODIN_PROCESS(dserial, MY_ECODIN_PROCESS_DATA, 1) <> FT_ERRORS.FT_OK Then
         GoTo l0
      End If
      ' PROCESS_DATA index 0 holds ADC counts, 1 ohms, 2 degrees C, 3 percent output, 4 mA and 6
      ' trimmed mA. Index 5 is not read here.
      ADC_COUNTS.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(0), "######0")
      ElectricalSiganl.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.00") & " Ohms"
      ' The logged string keeps one more decimal than the label. For example, 100.1234 shows as
      ' "100.12 Ohms" but logs as "100.123".
      Data_1 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(1), "###0.000")

      ' Fahrenheit is C × 1.8 + 32. For example, 25.0 gives the label "25.0 °C (77.0 °F)".
      ProcessData.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0") & " °C" & " (" & Format(Convert.ToDouble(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2)) * 1.8 + 32, "###0.0") & " °F" & ")"
      Data_2 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), "###0.0")

      percent_out.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.00") & " %"
      Data_3 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(3), "###0.00")

      mAOUT.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.000") & " mA"
      Data_4 = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(4), "###0.000")

      ' Trimmed mA is shown but not logged. Data_5 to Data_8 are emptied so those log columns are
      ' blank, while Data_9 and Data_10 are passed as they stand.
      TrimmedmA.Text = Format(MY_ECODIN_PROCESS_DATA.PROCESS_DATA(6), "###0.000") & " mA"
      Data_5 = ""
      Data_6 = ""
      Data_7 = ""
      Data_8 = ""
      Logger.log(EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, False, Customise.VALNOTRA1605TH_MODEL, Customise.Supplier_Name)
      ' The count only advances after a successful log, so event numbers follow successful reads.
      EventCount = EventCount + 1 'increment the event counter
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Timerscan.Enabled = True
      Exit Sub
l0:
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Timerscan.Enabled = False
      Exit Sub
   End Sub
   ''' <summary>
   ''' Each of these KeyPress handlers sets Handled from TrapKey on the character code. When it
   ''' returns True, the keystroke is dropped from the text box.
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

   ''' <summary>
   ''' Calls editorToconfig before saving so the arrays written hold the editor's values. The quick
   ''' save is named after VALNOTRA1605TH_MODEL.
   ''' </summary>
   Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click

      ToolStripButton1WorkingLoad.ForeColor = Color.Red
      Me.Cursor = Cursors.WaitCursor
      editorToconfig()
      Save_VALNOTRA1605P_Xml(True, Customise.VALNOTRA1605TH_MODEL)
      Me.Cursor = Cursors.Default
      ToolStripButton1WorkingLoad.ForeColor = Color.Red
   End Sub
   ''' <summary>
   ''' Blanks the reading labels. TrimmedmA is not among them.
   ''' </summary>
   Private Sub clear_process_data()
      ElectricalSiganl.Text = ""
      ProcessData.Text = ""
      percent_out.Text = ""
      mAOUT.Text = ""
      ADC_COUNTS.Text = ""
   End Sub

   Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
      MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
   End Sub

   ''' <summary>
   ''' With quick True the file goes to a fixed path with no dialog; otherwise the user picks the
   ''' path. filename_quick names the quick file and is also written as MODEL/TYPE in both modes.
   ''' </summary>
   Public Sub Save_VALNOTRA1605P_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
      On Error GoTo l0
      Dim n As Decimal
      Dim X1 As New specialfolder
      Dim p As Decimal
      Dim ti As DateTime = DateTime.Now
      Dim doc As New XmlDocument
      ' Replaced in both branches below before it is used, or the method exits first.
      Dim strpath As String = Customise.VALNOTRA1605P_MODEL

      If quick Then
         ' For filename_quick "X" the path ends in "\USB_Link\quick\X.xml". If that folder does
         ' not exist, the writer constructor throws and control reaches l0.
         strpath = X1.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
      Else
         Welcome.SaveFileDialog.Title = "Save File"			'Set the path to store the *.xml file
         Welcome.SaveFileDialog.InitialDirectory = X1.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link" & "\Config"
         Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
         Welcome.SaveFileDialog.FileName = config_apppath 'Setting default file name for dialogue box
         ' Index 2 selects the second filter entry, which is the same *.xml pattern as the first.
         Welcome.SaveFileDialog.FilterIndex = 2
         Welcome.SaveFileDialog.RestoreDirectory = True
         If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strpath = Welcome.SaveFileDialog.FileName
            ' Stored so the next save dialog offers the last chosen file as its default name.
            config_apppath = Welcome.SaveFileDialog.FileName
         Else
            ' Cancelling returns before any file is created or overwritten.
            MessageBox.Show("File save abandoned")
            Exit Sub
         End If
      End If



      ' Creates the file, or overwrites an existing one, at strpath.
      Dim writer As New XmlTextWriter(strpath, System.Text.Encoding.UTF8)

      'so the raw data is sent as an xml dataset
      writer.WriteStartDocument(True)
      writer.Formatting = Formatting.Indented
      writer.Indentation = 2

      ' The root DataSet holds DATE, FILE, MODEL, FLOATS, INTS, PROFILE, LIN and four CJ_PROFILE
      ' elements in this order. A reader of these files has to match these names.
      writer.WriteStartElement("DataSet")
      writer.WriteStartElement("DATE")
      writer.WriteStartElement("FILE_CREATED")
      ' CStr formats the timestamp in the current culture's date format.
      writer.WriteString(CStr(ti))
      writer.WriteEndElement()
      writer.WriteEndElement()

      writer.WriteStartElement("FILE")
      writer.WriteStartElement("NAME")
      writer.WriteString(strpath)
      writer.WriteEndElement()
      writer.WriteEndElement()
      writer.WriteStartElement("MODEL")
      writer.WriteStartElement("TYPE")
      writer.WriteString(filename_quick)
      writer.WriteEndElement()
      writer.WriteEndElement()

      writer.WriteStartElement("FLOATS")
      writer.WriteStartElement("PRESET_SENSOR")
      ' Values written with WriteValue use XML's culture-independent number form. Those passed
      ' through CStr, such as SENSOR_ERROR and the ranges, use the current culture's format.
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

      'NEW FLOATS DEC 2008
      writer.WriteStartElement("FLOAT_1")
      ' Reads indices 14 and 15, so ecodin_float needs at least 16 elements. A shorter array jumps
      ' to l0 with the file partly written.
      writer.WriteValue(ecodin_float(14))
      writer.WriteEndElement()
      writer.WriteStartElement("FLOAT_2")
      writer.WriteValue(ecodin_float(15))
      writer.WriteEndElement()

      writer.WriteEndElement()

      ' INTS reads ecodin_int indices 0 to 15, so that array also needs at least 16 elements.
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

      'NEW INTS DEC 2008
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
      ' PROFILE holds the title and units as text, four config floats, four config bytes and,
      ' last, the tag number.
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
      writer.WriteValue(ecodin_tag_number)
      writer.WriteEndElement()
      writer.WriteEndElement()

      writer.WriteStartElement("LIN")


      ' Writes in descending order. j = 0 gives n = 44, writing fp(43) as C44, and j = 43 gives n
      ' = 1, writing fp(0) as C1. So fp(k) always appears as C(k+1).
      For j As Byte = 0 To 43
         n = 44 - j
         p = ECODIN_PROFILE_CONFIG.fp(n - 1)
         writer.WriteStartElement("C" & CStr(n))
         writer.WriteValue(p)
         writer.WriteEndElement()
      Next

      writer.WriteEndElement()

      ' fp(44) to fp(47) become CJ_1 to CJ_4, so fp must hold at least 48 values.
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
      ' Closes the DataSet root opened at the start of the layout.
      writer.WriteEndElement()


      ' Closing flushes the buffered XML and releases the file. On the success path this is the
      ' only place that happens.
      writer.Close()
      Exit Sub
l0:
      ' Resume Next keeps a failing Close from raising again. writer is still Nothing if the error
      ' came before it was created, hence the check. A file that was begun may be left incomplete.
      On Error Resume Next
      If writer IsNot Nothing Then writer.Close()
      MessageBox.Show("Save did not work")
      Exit Sub
   End Sub
End Class
