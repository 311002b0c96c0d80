' Saves the instrument configuration held in VALNOTRA16x0_CONFIG to an XML file, loads it back,
' and runs the form's calibration, monitoring and change-warning controls. Saving and loading pick
' the file the same way: quick mode builds a fixed path under the common application data folder
' from filename_quick, and otherwise a dialog seeded from config_apppath picks the file and the
' chosen path is stored back there. The calibration handlers pause Timer1 while they talk to the
' device through dserial. The milliamp calibration takes two steps: a preset button reveals its
' calibrate button, which then reads the calibration record, edits it and writes it back.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.IO

Partial Public Class VALNOTRA1610
    Inherits System.Windows.Forms.Form

#Region "Save Comms data to XML  file"


    ''' <summary>
    ''' Writes the current VALNOTRA16x0_CONFIG values to XML; quick is True for a named memory slot
    ''' and False for a user-chosen file, while filename_quick is also written as the MODEL TYPE
    ''' text in both cases.
    ''' </summary>
    Public Sub Save_VALNOTRA1610_Xml(ByVal quick As Boolean, ByVal filename_quick As String)


        Dim strDest As String
        Dim datetime As Date
        Dim specialfolder As New specialfolder

        ' The timestamp is taken once, before any dialog is shown, so FILE_CREATED records when
        ' the save started rather than when the user confirmed the file.
        datetime = Date.Now

        strDest = Nothing
        Dim xtwSettings As XmlTextWriter
        Dim xmlDoc As XmlDocument = New XmlDocument()

        If quick = True Then
            ' The same path is rebuilt character for character in get_VALNOTRA1610_xml, so any
            ' change to the folder layout or extension must be made in both places or quick loads
            ' report an empty memory.
            strDest = specialfolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else


            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.SaveFileDialog.FileName = config_apppath ' must be before filterindex
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True

            ' On OK the chosen file also becomes config_apppath, which both dialogs use as their
            ' starting file name, so the next save or load offers the same file.
            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                strDest = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                ' On cancel the method returns before the writer is created, so no file is
                ' touched.
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If

        End If

        ' XmlTextWriter creates the target or overwrites it, so a quick save silently replaces
        ' whatever was stored under the same filename_quick.
        xtwSettings = New XmlTextWriter(strDest, System.Text.Encoding.UTF8)
        xtwSettings.WriteStartDocument(True)
        xtwSettings.Formatting = Formatting.Indented
        xtwSettings.Indentation = 2
        ' Keep the block order DATE, FILE, MODEL, CONFIG: get_VALNOTRA1610_xml reads tables 2 and 3 by
        ' position.
        xtwSettings.WriteStartElement("DataSet")

        xtwSettings.WriteStartElement("DATE")
        xtwSettings.WriteStartElement("FILE_CREATED")
        ' With Option Strict Off the Date is turned into text using the current culture's date
        ' format, and the loader never reads this value back.
        xtwSettings.WriteString(datetime)
        xtwSettings.WriteEndElement()
        xtwSettings.WriteEndElement()

        xtwSettings.WriteStartElement("FILE")
        xtwSettings.WriteStartElement("NAME")
        ' The full destination path is stored for reference only; loading never reads it.
        xtwSettings.WriteString(strDest)
        xtwSettings.WriteEndElement()
        xtwSettings.WriteEndElement()

        xtwSettings.WriteStartElement("MODEL")
        xtwSettings.WriteStartElement("TYPE")
        ' This text is the model check on load and must equal the filename_quick passed to
        ' get_VALNOTRA1610_xml.
        xtwSettings.WriteString(filename_quick)
        xtwSettings.WriteEndElement()
        xtwSettings.WriteEndElement()


        xtwSettings.WriteStartElement("CONFIG")

        xtwSettings.WriteStartElement("RANGE")
        ' WriteValue writes numbers culture-independently, which matches the InvariantCulture
        ' conversions in get_VALNOTRA1610_xml; for example a high range of 555.68 is stored as
        ' "555.68" even where the local decimal separator is a comma.
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.tc_code)
        xtwSettings.WriteEndElement()

        xtwSettings.WriteStartElement("ERROR")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.up_scale)
        xtwSettings.WriteEndElement()

        xtwSettings.WriteStartElement("UNITS")
        xtwSettings.WriteString(VALNOTRA16x0_CONFIG.units)
        xtwSettings.WriteEndElement()

        ' This MODEL element sits inside CONFIG and carries model_type; it is separate from the
        ' top-level MODEL block whose TYPE child is the load check.
        xtwSettings.WriteStartElement("MODEL")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.model_type)
        xtwSettings.WriteEndElement()

        xtwSettings.WriteStartElement("OUTPUT_RANGE")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.vout_range)
        xtwSettings.WriteEndElement()

        xtwSettings.WriteStartElement("TRIP_A_ACTION")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.action_A)
        xtwSettings.WriteEndElement()
        xtwSettings.WriteStartElement("TRIP_B_ACTION")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.action_B)
        xtwSettings.WriteEndElement()

        xtwSettings.WriteStartElement("SPARE")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.spare)
        xtwSettings.WriteEndElement()


        xtwSettings.WriteStartElement("LOW_RANGE")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.low_range)
        xtwSettings.WriteEndElement()
        xtwSettings.WriteStartElement("HIGH_RANGE")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.high_range)
        xtwSettings.WriteEndElement()

        xtwSettings.WriteStartElement("LOW_TRIM")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.low_trim)
        xtwSettings.WriteEndElement()
        xtwSettings.WriteStartElement("HIGH_TRIM")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.high_trim)
        xtwSettings.WriteEndElement()

        xtwSettings.WriteStartElement("TRIP_A_SETPOINT")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.setpoint_A)
        xtwSettings.WriteEndElement()

        xtwSettings.WriteStartElement("TRIP_A_DEADBAND")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.hyst_A)
        xtwSettings.WriteEndElement()

        xtwSettings.WriteStartElement("TRIP_B_SETPOINT")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.setpoint_B)
        xtwSettings.WriteEndElement()

        xtwSettings.WriteStartElement("TRIP_B_DEADBAND")
        xtwSettings.WriteValue(VALNOTRA16x0_CONFIG.hyst_B)
        xtwSettings.WriteEndElement()

        ' The two end calls close CONFIG and then the DataSet root, in that order;
        ' WriteEndDocument then closes anything still open before Close flushes the file.
        xtwSettings.WriteEndElement()
        xtwSettings.WriteEndElement()
        xtwSettings.WriteEndDocument()
        xtwSettings.Close()


    End Sub

#End Region
#Region "get config data from XML file"

    ''' <summary>
    ''' Reads a saved file into a DataSet and copies its CONFIG values into VALNOTRA16x0_CONFIG, but
    ''' only when the saved MODEL TYPE equals filename_quick; otherwise the configuration is left
    ''' unchanged and a message is shown.
    ''' </summary>
    Public Sub get_VALNOTRA1610_xml(ByVal quick As Boolean, ByVal filename_quick As String)

        Dim ds As New DataSet
        Dim i As Integer
        Dim configFile As String
        Dim Specialfolder As New specialfolder

        configFile = ""


        If quick = True Then

            configFile = Specialfolder.GetSpecialFolderLocation(Specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            ' A missing quick file means nothing was ever saved under that name, so the method
            ' reports an empty memory and returns before ReadXml.
            If File.Exists(configFile) = True Then
            Else
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If


        Else


            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.FileName = config_apppath
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True


            If Welcome.LoadFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                configFile = Welcome.LoadFileDialog.FileName
                config_apppath = Welcome.LoadFileDialog.FileName
            Else
                ' Cancelling the open dialog returns silently and leaves both the configuration
                ' and config_apppath unchanged.
                Exit Sub
            End If
        End If


        ' ReadXml infers one table per repeating element block, so a file written by
        ' Save_VALNOTRA1610_Xml yields the DATE, FILE, MODEL and CONFIG tables at indexes 0 to 3.
        ds.ReadXml(configFile)



        ' At least four tables must exist before tables 2 and 3 are indexed; a file with fewer is
        ' rejected with the same message as a model mismatch.
        If ds.Tables.Count > 3 Then


            ' A single saved file has one DATE row, so the loop runs once and row i of tables 2
            ' and 3 is their only row.
            For i = 0 To ds.Tables(0).Rows.Count - 1

                ' With Option Strict Off the Object from Item is compared as text, so TYPE must
                ' equal filename_quick exactly; for example a file saved as "A" and loaded with
                ' "B" shows the mismatch message and changes nothing.
                If ds.Tables(2).Rows(i).Item("TYPE") = filename_quick Then


                    VALNOTRA16x0_CONFIG.tc_code = ds.Tables(3).Rows(i).Item("RANGE")
                    VALNOTRA16x0_CONFIG.up_scale = ds.Tables(3).Rows(i).Item("ERROR")
                    VALNOTRA16x0_CONFIG.units = ds.Tables(3).Rows(i).Item("UNITS")
                    VALNOTRA16x0_CONFIG.model_type = ds.Tables(3).Rows(i).Item("MODEL")
                    VALNOTRA16x0_CONFIG.vout_range = ds.Tables(3).Rows(i).Item("OUTPUT_RANGE")
                    VALNOTRA16x0_CONFIG.action_A = ds.Tables(3).Rows(i).Item("TRIP_A_ACTION")
                    VALNOTRA16x0_CONFIG.action_B = ds.Tables(3).Rows(i).Item("TRIP_B_ACTION")
                    VALNOTRA16x0_CONFIG.spare = ds.Tables(3).Rows(i).Item("SPARE")
                    ' The range, trim, setpoint and deadband values are parsed with
                    ' InvariantCulture so that "555.68" reads as 555.68 on any regional setting;
                    ' the fields above them are assigned through Option Strict Off's implicit
                    ' conversion.
                    VALNOTRA16x0_CONFIG.low_range = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("LOW_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.high_range = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("HIGH_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.low_trim = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("LOW_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.high_trim = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("HIGH_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.setpoint_A = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("TRIP_A_SETPOINT"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.hyst_A = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("TRIP_A_DEADBAND"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.setpoint_B = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("TRIP_B_SETPOINT"), System.Globalization.CultureInfo.InvariantCulture)
                    VALNOTRA16x0_CONFIG.hyst_B = Convert.ToDecimal(ds.Tables(3).Rows(i).Item("TRIP_B_DEADBAND"), System.Globalization.CultureInfo.InvariantCulture)

                Else
                    MessageBox.Show("Incorrect  file for this model")

                End If
            Next
        Else
            MessageBox.Show("Incorrect  file for this model")
        End If


    End Sub
#End Region

#Region "User code"

    ''' <summary>
    ''' Each of these change handlers only shows ToolStripWarning; none of them hides it again.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowRange.ValueChanged

        ToolStripWarning.Visible = True

    End Sub

    Private Sub HighRange_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighRange.ValueChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ErrorSignal_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErrorSignal.SelectedIndexChanged
        ToolStripWarning.Visible = True

    End Sub
    ''' <summary>
    ''' This runs on every repaint of Panel2, not only after an edit, so the warning appears as soon
    ''' as the panel is first drawn.
    ''' </summary>
    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Starts periodic monitoring: the event count is reset, the timer interval is set before
    ''' start_scan runs, and the Halt button replaces this one.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        EventCount = 0                              'initialise the fault log count
        lblMonitor.Text = "RECORDING"               'flash recording indicator
        lblMonitor.ForeColor = Color.Red

        ' ScanRate is scaled by 60000 ms, so a value of 5 gives an interval of 300000 ms, or five
        ' minutes.
        Timerscan.Interval = ScanRate.Value * 60000 '  Set the scan rate
        start_scan()

        ToolStripButtonScan.ForeColor = Color.Black

        PanelMonitor.Visible = True
        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()                          '  Set focus on the Halt button so that hitting the space bar will stop the screen

    End Sub
    ''' <summary>
    ''' Stops monitoring by disabling Timerscan. ButtonScreen is left hidden, with its text reset to
    ''' START and its colour to light grey.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click

        PanelMonitor.Visible = False
        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        ButtonScreen.Text = "START"
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False

    End Sub

    ''' <summary>
    ''' Keeps the interval in step with ScanRate while monitoring runs, using the same
    ''' minutes-to-milliseconds factor as ButtonScreen_Click.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = ScanRate.Value * 60000

    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Close()
    End Sub

    Private Sub cboUserTrim_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUserTrim.SelectedIndexChanged
        ToolStripWarning.Visible = True
    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        PanelCal.Visible = True
    End Sub

    ''' <summary>
    ''' First step of the 4 mA calibration: it sends the preset command, clears txtCalSample for the
    ''' measured value and reveals ButtonCal_4mA.
    ''' </summary>
    Private Sub ButtonPreset_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset_4mA.Click
        Dim ftstatus As FT_ERRORS

        On Error GoTo l0
        txtCalSample.Text = ""

        ' Timer1 is disabled for the duration of the device command and re-enabled on each return
        ' path.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ftstatus = Command_PRESET_VALNOTRA16xx_4mA_COUNT(dserial)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 4mA  did not work due to communication error")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal_4mA.Visible = True

        Exit Sub
l0:
        MsgBox("Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ' Resume Next continues with the statement after the one that failed, so the rest of the
        ' handler still runs, including re-enabling Timer1 and revealing ButtonCal_4mA.
        Resume Next

    End Sub

    ''' <summary>
    ''' Same sequence as the 4 mA preset, ending with ButtonCal_20mA revealed for the second step.
    ''' </summary>
    Private Sub ButtonPreset_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset_20mA.Click
        Dim ftstatus As FT_ERRORS

        On Error GoTo l0

        txtCalSample.Text = ""

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ftstatus = Command_PRESET_VALNOTRA16xx_20mA_COUNT(dserial)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 20mA  did not work due to communication error")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal_20mA.Visible = True
        Exit Sub
l0:
        MsgBox("Cal 20mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Resume Next
    End Sub

    ''' <summary>
    ''' Second step of the 4 mA calibration: it checks the measured value the user typed, reads the
    ''' device's calibration record, replaces only lo_ma, writes the record back and then enables
    ''' retransmission.
    ''' </summary>
    Private Sub ButtonCal_4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_4mA.Click
        Dim ftstatus As FT_ERRORS
        Dim Cal_data As UNIVERSAL_CALIBRATION

        On Error GoTo l0

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        'check the input isnt clearly wrong

        If txtCalSample.Text > 3.8 And txtCalSample.Text < 4.2 Then
        Else
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'read the existing calibration

        ftstatus = Command_READ_VALNOTRA16xx_CAL(dserial, Cal_data)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Cal_data.lo_ma = txtCalSample.Text

        'write the calibration when you retran
        ftstatus = Command_SET_VALNOTRA16xx_CAL(dserial, Cal_data)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If

        ' The retransmission command is sent even when the calibration write above failed; that
        ' failure only shows a message.
        ftstatus = Command_ENABLE_VALNOTRA16xx_RETRAN(dserial)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
' Unlike the preset handlers, this error path ends the handler without resuming.
l0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
    End Sub

    ''' <summary>
    ''' Reads the device's calibration record and shows each field in its text box without changing
    ''' the device.
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click
        Dim ftstatus As FT_ERRORS
        Dim Cal_data As UNIVERSAL_CALIBRATION

        On Error GoTo l0

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        'read the existing calibration

        ftstatus = Command_READ_VALNOTRA16xx_CAL(dserial, Cal_data)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' "###0.0" rounds to one decimal, so 49.987 shows as "50.0"; the milliamp fields below use
        ' three decimals, so 4.0012 shows as "4.001".
        txtCal0mV.Text = Format(Cal_data.lo_mv, "###0.0")
        txtCal50mV.Text = Format(Cal_data.hi_mv, "###0.0")
        txtCal50R.Text = Format(Cal_data.lo_rtd, "###0.0")
        txtCal300R.Text = Format(Cal_data.hi_rtd, "###0.0")
        TxtCalOut4mA.Text = Format(Cal_data.lo_ma, "###0.000")
        TxtCalOut20mA.Text = Format(Cal_data.hi_mA, "##0.000")
        txtCal0mA.Text = Format(Cal_data.lo_mA_in, "##0.000")
        txtCal20mA.Text = Format(Cal_data.hi_mA_in, "##0.000")

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
l0:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Resume Next
    End Sub

    ''' <summary>
    ''' Same read-edit-write sequence as ButtonCal_4mA_Click, but it accepts values strictly between
    ''' 18.1 and 21.1 and replaces hi_mA.
    ''' </summary>
    Private Sub ButtonCal_20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal_20mA.Click
        Dim ftstatus As FT_ERRORS
        Dim Cal_data As UNIVERSAL_CALIBRATION

        On Error GoTo l0

        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        'check the input isnt clearly wrong

        If txtCalSample.Text > 18.1 And txtCalSample.Text < 21.1 Then
        Else
            MsgBox("Cal out of range please check ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'read the existing calibration

        ftstatus = Command_READ_VALNOTRA16xx_CAL(dserial, Cal_data)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        Cal_data.hi_mA = txtCalSample.Text

        'write the calibration when you retran
        ftstatus = Command_SET_VALNOTRA16xx_CAL(dserial, Cal_data)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")

        End If

        ftstatus = Command_ENABLE_VALNOTRA16xx_RETRAN(dserial)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
l0:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
    End Sub


    ''' <summary>
    ''' Restores defaults by calling DefaultToEditor, clear_process_data, editorToconfig and
    ''' config_to_device in that order.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click
        Dim ftstatus As Boolean

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' DefaultToEditor runs before On Error is set, so an exception there is not handled by the
        ' l1 path.
        DefaultToEditor()


        Me.Cursor = Cursors.WaitCursor

        On Error GoTo l1

        clear_process_data()

        ftstatus = editorToconfig()
        ' A True result from editorToconfig is treated as failure and jumps to l1, so
        ' config_to_device is not called in that case.
        If ftstatus = True Then
            GoTo l1
        End If

        ftstatus = config_to_device()
        If ftstatus = True Then
            GoTo l1
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub


l1:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Switches the device to a fixed configuration, waits, and then sends the 100 R
    ''' self-calibration command; the failure message names this as the ohms input.
    ''' </summary>
    Private Sub ButtonCal100R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal100R.Click
        ' This local configuration is written to the device in place of the user's settings; the
        ' shared VALNOTRA16x0_CONFIG is not changed by this handler.
        Dim VALNOTRA16x0_CONFIG_save As CONFIG_DATA
        Dim ftstatus As FT_ERRORS

        On Error GoTo l0


        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor


        ' Only these eight fields are set; model_type, vout_range, the trip actions and the trip
        ' settings are not assigned here.
        VALNOTRA16x0_CONFIG_save.tc_code = 8
        VALNOTRA16x0_CONFIG_save.up_scale = 1
        VALNOTRA16x0_CONFIG_save.units = 0
        VALNOTRA16x0_CONFIG_save.spare = 0
        VALNOTRA16x0_CONFIG_save.low_range = 0
        VALNOTRA16x0_CONFIG_save.high_range = 555.68
        VALNOTRA16x0_CONFIG_save.low_trim = 0
        VALNOTRA16x0_CONFIG_save.high_trim = 0

        ftstatus = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, VALNOTRA16x0_CONFIG_save)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to ohms input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        ' The pause sits between the configuration write and the self-calibration command, so the
        ' command is sent only after it.
        Sleep(10000)

        ftstatus = Command_SELF_CAL_VALNOTRA16xx_100R(dserial)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("100 R  Cal did not work")


            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        ' This calls ToolStripButton1_Click, which is a different handler from
        ' ToolStripButton1_Click_1, the one that closes the form.
        ToolStripButton1_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
l0:
        MsgBox("100 R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Resume Next

    End Sub


    ''' <summary>
    ''' Same sequence as ButtonCal100R_Click, but the configuration uses tc_code 7, units 2 and a
    ''' high range of 50, and the 0 mV self-calibration command follows.
    ''' </summary>
    Private Sub ButtonCal0mV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal0mV.Click
        Dim VALNOTRA16x0_CONFIG_save As CONFIG_DATA
        Dim ftstatus As FT_ERRORS

        On Error GoTo l0


        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor


        VALNOTRA16x0_CONFIG_save.tc_code = 7
        VALNOTRA16x0_CONFIG_save.up_scale = 1
        VALNOTRA16x0_CONFIG_save.units = 2
        VALNOTRA16x0_CONFIG_save.spare = 0
        VALNOTRA16x0_CONFIG_save.low_range = 0
        VALNOTRA16x0_CONFIG_save.high_range = 50
        VALNOTRA16x0_CONFIG_save.low_trim = 0
        VALNOTRA16x0_CONFIG_save.high_trim = 0

        ftstatus = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, VALNOTRA16x0_CONFIG_save)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        Sleep(10000)

        ftstatus = Command_SELF_CAL_VALNOTRA16xx_0mV(dserial)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("0mV  Cal did not work due to communication error")


            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        ToolStripButton1_Click(1, Nothing)

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
l0:
        MsgBox("0mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Resume Next

    End Sub


    ''' <summary>
    ''' Writes the same configuration as ButtonCal100R_Click and differs from it only in sending the
    ''' 300R self-calibration command after the pause.
    ''' </summary>
    Private Sub ButtonCal300R_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal300R.Click
        Dim VALNOTRA16x0_CONFIG_save As CONFIG_DATA
        Dim ftstatus As FT_ERRORS

        On Error GoTo l0


        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor


        VALNOTRA16x0_CONFIG_save.tc_code = 8
        VALNOTRA16x0_CONFIG_save.up_scale = 1
        VALNOTRA16x0_CONFIG_save.units = 0
        VALNOTRA16x0_CONFIG_save.spare = 0
        VALNOTRA16x0_CONFIG_save.low_range = 0
        VALNOTRA16x0_CONFIG_save.high_range = 555.68
        VALNOTRA16x0_CONFIG_save.low_trim = 0
        VALNOTRA16x0_CONFIG_save.high_trim = 0


        ftstatus = Command_WRITE_VALNOTRA16X0_CONFIG(dserial, VALNOTRA16x0_CONFIG_save)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("device did not load correctly to ohms input, check device is connected", MsgBoxStyle.Exclamation)
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        Sleep(10000)


        ftstatus = Command_SELF_CAL_VALNOTRA16xx_300R(dserial)

        If ftstatus <> FT_ERRORS.FT_OK Then
            MsgBox("300R  Cal did not work due to communication error")


            Timer1.Enabled = True
            Me.Cursor = Cursors.Default

            Exit Sub
        End If


        ToolStripButton1_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
l0:
        MsgBox("300 R  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        ' As in the other self-calibration handlers, execution resumes after the failing
        ' statement, so the remaining steps of the sequence can still run after the message.
        Resume Next

    End Sub
#End Region


End Class
