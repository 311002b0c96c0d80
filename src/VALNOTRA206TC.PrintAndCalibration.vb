' Handles several jobs for one transmitter-configuration window: loading a saved XML configuration
' into the shared CON object, printing a configuration sheet from CON, picking the system default
' printer, calibrating the device over the FTD2XX_NET link, and animating the toolbar icons. CON
' is the shared state. The XML loader and editorToconfig fill it, and PrintPage only reads it.
' Every device exchange pauses Timer1 and restores it afterwards, with the wait cursor shown in
' between. Current-output calibration needs a set order: a preset button drives the output and
' reveals the matching Cal button, the user types the measured current, and the Cal button writes
' it back.
Imports System.IO
Imports FTD2XX_NET
Imports System.Runtime.InteropServices


Imports System.ComponentModel
Imports System.Globalization
Imports System.Drawing
Imports System.Drawing.Printing.PrinterSettings

Partial Public Class VALNOTRA206TC
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Loads one configuration record into CON. When quick is True, it reads filename_quick.xml
    ''' from the shared quick folder. Otherwise it asks the user to pick a file. In both modes each
    ''' row's TYPE must equal filename_quick.
    ''' </summary>
    Sub get_VALNOTRA206TC_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        Dim counter As Integer
        Dim specialfolder As New specialfolder
        Dim ds = New DataSet
        Dim filename As String = ""


        If quick Then
            ' Builds the path as COMMON_APPDATA\<Supplier_Name>\USB Speed Link
            ' Data\USB_Link\quick\<filename_quick>.xml. If the file is absent, the method reports
            ' an empty memory and leaves CON untouched.
            filename = specialfolder.GetSpecialFolderLocation(SysaRex.specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
            If File.Exists(filename) Then

            Else
                MessageBox.Show("Memory is empty.")

                Exit Sub
            End If
        Else

            ' Load instrument driver form
            With Welcome
                .LoadFileDialog.Title = "Open Existing File"
                .LoadFileDialog.FileName = config_apppath
                .LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                ' FilterIndex is 1-based, so 2 selects the second filter entry.
                .LoadFileDialog.FilterIndex = 2
                .LoadFileDialog.RestoreDirectory = True
                If .LoadFileDialog.ShowDialog() = DialogResult.OK Then
                    filename = .LoadFileDialog.FileName
                    config_apppath = .LoadFileDialog.FileName
                Else
                    ' A cancelled dialog returns before any read, so CON keeps its previous
                    ' values.
                    Exit Sub
                End If

            End With
        End If


        ' Any exception in the read or the copy lands in the single catch and shows one generic
        ' message. This covers a malformed file, a table with too few columns or tables, a missing
        ' column, and a DBNull value. Fields copied before the failure stay changed in CON.
        Try
        ds.ReadXml(filename) 'load config file

        If ds.Tables.Count > 0 Then
            ' The row count comes from table 0, while TYPE is read from table 2 and the values
            ' from table 3 at the same index. The file therefore has to hold at least four tables
            ' with matching row order.
            For counter = 0 To ds.Tables(0).Rows.Count - 1 'configuation

                'set editor form from config file, all tables

                If ds.Tables(2).Rows(counter)("TYPE") = filename_quick Then
                    ' These fields are assigned through implicit late-bound conversion, so they
                    ' follow the current culture and throw on text that does not convert.
                    CON.tc_code = ds.Tables(3).Rows(counter)("RANGE")
                    CON.up_scale = ds.Tables(3).Rows(counter)("ERROR")
                    CON.units = ds.Tables(3).Rows(counter)("UNITS")
                    CON.model_type = ds.Tables(3).Rows(counter)("MODEL")

                    CON.vout_range = ds.Tables(3).Rows(counter)("OUTPUT_RANGE")
                    CON.action_A = ds.Tables(3).Rows(counter)("TRIP_A_ACTION")
                    CON.action_B = ds.Tables(3).Rows(counter)("TRIP_B_ACTION")
                    CON.spare = ds.Tables(3).Rows(counter)("SPARE")


                    ' Decimal fields are parsed with InvariantCulture, so "12.5" means twelve and
                    ' a half whatever the PC's regional settings are.
                    CON.low_range = Convert.ToDecimal(ds.Tables(3).Rows(counter)("LOW_RANGE"), CultureInfo.InvariantCulture)
                    CON.high_range = Convert.ToDecimal(ds.Tables(3).Rows(counter)("HIGH_RANGE"), CultureInfo.InvariantCulture)
                    CON.low_trim = Convert.ToDecimal(ds.Tables(3).Rows(counter)("LOW_TRIM"), CultureInfo.InvariantCulture)
                    CON.high_trim = Convert.ToDecimal(ds.Tables(3).Rows(counter)("HIGH_TRIM"), CultureInfo.InvariantCulture)

                    CON.setpoint_A = Convert.ToDecimal(ds.Tables(3).Rows(counter)("TRIP_A_SETPOINT"), CultureInfo.InvariantCulture)
                    CON.hyst_A = Convert.ToDecimal(ds.Tables(3).Rows(counter)("TRIP_A_DEADBAND"), CultureInfo.InvariantCulture)
                    CON.setpoint_B = Convert.ToDecimal(ds.Tables(3).Rows(counter)("TRIP_B_SETPOINT"), CultureInfo.InvariantCulture)
                    CON.hyst_B = Convert.ToDecimal(ds.Tables(3).Rows(counter)("TRIP_B_DEADBAND"), CultureInfo.InvariantCulture)

                Else
                    ' Shown once for each row whose TYPE does not match, so a file with several
                    ' such rows shows several boxes.
                    MessageBox.Show("Incorrect  file for this model")
                End If

            Next

        End If
        Catch ex As Exception
            MessageBox.Show("Error reading file")
        End Try

    End Sub

    ''' <summary>
    ''' Editing a range or the burnout choice only marks the editor as differing from the device.
    ''' Nothing is sent until the user writes.
    ''' </summary>
    Private Sub LowRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LowRange.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub HighRange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighRange.ValueChanged
        Warning.Visible = True
    End Sub

    Private Sub ErrorSignal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorSignal.SelectedIndexChanged
        Warning.Visible = True
    End Sub


    ''' <summary>
    ''' Starts periodic recording. ScanRate is in minutes, so a value of 0.5 gives 0.5 × 60000 =
    ''' 30000 ms between Timerscan ticks. Convert.ToInt32 rounds any fractional millisecond to the
    ''' nearest even integer.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Dim foreclr As Color
        EventCount = 0
        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red

        Timerscan.Interval = Convert.ToInt32(ScanRate.Value * 60000)
        ' The interval is set before start_scan so the first period already uses the chosen rate.
        start_scan()
        ToolStripButtonScan.ForeColor = Color.Black


        PanelMonitor.Visible = True

        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()

        ' Timer4 blinks the record icon every 200 ms until ButtonHalt stops it.
        Timer4.Interval = 200
        Timer4.Enabled = True

    End Sub

    ''' <summary>
    ''' Stops recording by disabling both Timerscan and the Timer4 blink, then puts back the static
    ''' record image. Without that image reset the icon could stay on whichever blink frame was
    ''' current.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click

        PanelMonitor.Visible = False

        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray

        Timerscan.Enabled = False

        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False
        Timer4.Enabled = False

        ToolStripButtonScan.Image = My.Resources.record8


    End Sub


    ''' <summary>
    ''' Keeps a running scan in step with ScanRate. It uses the same minutes-to-milliseconds
    ''' conversion as ButtonScreen_Click.
    ''' </summary>
    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        Timerscan.Interval = Convert.ToInt32(ScanRate.Value * 60000)
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Me.Close()
    End Sub



    ''' <summary>
    ''' Fills ListBox1 with every installed printer name. It then selects the entry equal to the
    ''' printer name that a new PrintDocument reports by default.
    ''' </summary>
    Private Sub ListAvailablePrinters()
        ListBox1.Items.Clear()
        For Each sPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            ListBox1.Items.Add(sPrinter)

        Next


        Dim printDoc As New System.Drawing.Printing.PrintDocument
        'Find the default printer settings

        'Highlight the default printer in the list box
        ListBox1.SelectedItem = printDoc.DefaultPageSettings.PrinterSettings.PrinterName

    End Sub

    ''' <summary>
    ''' Sets the Windows default printer by writing "&lt;name&gt;,," to the Device value of the
    ''' [windows] profile section. The driver and port fields are left empty. It then broadcasts
    ''' WM_WININICHANGE so running programs reread that section. It returns True whatever the two
    ''' calls do.
    ''' </summary>
    Private Function SetDefaultSystemPrinter3(ByVal strPrinterName As String) As Boolean

        Dim strValue As String
        Dim strKey As String

        '// set the value that we're going to write to the registry  
        strValue = strPrinterName + ",,"
        strKey = "windows"

        '// write the registry value to the "Device" key - this sets the default printer.  
        WriteProfileString(strKey, "Device", strValue)

        ' Without this broadcast, other running applications would keep their cached default
        ' printer until they restart.
        SendMessage(HWND_BROADCAST, WM_WININICHANGE, 0&, "windows")

        Return True

    End Function

    ''' <summary>
    ''' Draws a one-page configuration sheet from CON. Labels sit at x = 100 and values at x = 400,
    ''' with rows 30 units apart. tc_code 0 to 6 selects K, J, E, N, T, R or S thermocouple text.
    ''' Any other code prints as mV input. units = 0 means °C and any other value means °F.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim tcname As String = Nothing
        Dim range As String = Nothing
        Dim units As String
        Dim span As New Font("Times New Roman", 12, FontStyle.Bold)
        Dim tcname_font As New Font("Times New Roman", 14, FontStyle.Bold)


        ' Each range string is fixed text and is not taken from the device. For example, tc_code =
        ' 1 with units = 1 prints "J thermocouple", "°F" and "(-148 to 2192)".
        If CON.tc_code = 0 Then
            tcname = "K thermocouple"
            If CON.units = 0 Then
                units = "°C"
                range = "(-200 to 1370)"
            Else
                units = "°F"
                range = "(-328 to 2498)"
            End If


        ElseIf CON.tc_code = 1 Then
            tcname = "J thermocouple"
            If CON.units = 0 Then
                units = "°C"
                range = "(-100 to 1200)"
            Else
                units = "°F"
                range = "(-148 to 2192)"
            End If


        ElseIf CON.tc_code = 2 Then
            tcname = "E thermocouple"
            If CON.units = 0 Then
                units = "°C"
                range = "(-100 to 1000)"
            Else
                units = "°F"
                range = "(-148 to 1832)"
            End If


        ElseIf CON.tc_code = 3 Then
            tcname = "N thermocouple"
            If CON.units = 0 Then
                units = "°C"
                range = "(-180 to 1300)"
            Else
                units = "°F"
                range = "(-292 to 2372)"
            End If


        ElseIf CON.tc_code = 4 Then
            tcname = "T thermocouple"
            If CON.units = 0 Then
                units = "°C"
                range = "(-200 to 400)"
            Else
                units = "°F"
                range = "(-328 to 752)"
            End If


        ElseIf CON.tc_code = 5 Then
            tcname = "R thermocouple"
            If CON.units = 0 Then
                units = "°C"
                range = "(0 to 1760)"
            Else
                units = "°F"
                range = "(-14 to 3200)"
            End If

        ElseIf CON.tc_code = 6 Then
            tcname = "S thermocouple"
            If CON.units = 0 Then
                units = "°C"
                range = "(0 to 1760)"
            Else
                units = "°F"
                range = "(-14 to 3200)"
            End If


        Else
            tcname = "mV"
            units = "mV"
            range = "(-10 to 70)"
        End If


        e.Graphics.DrawString("GENERAL", tcname_font, Brushes.Black, 100, 40)
        e.Graphics.DrawString("Transmitter Model", tcname_font, Brushes.Black, 100, 70)
        e.Graphics.DrawString(Customise.VALNOTRA206TC_MODEL, tcname_font, Brushes.Black, 400, 70)
        e.Graphics.DrawString("Assembly Number", tcname_font, Brushes.Black, 100, 100)
        e.Graphics.DrawString(txtserialNumber.Text, tcname_font, Brushes.Black, 400, 100)
        e.Graphics.DrawString("Date", tcname_font, Brushes.Black, 100, 130)
        ' DateTime.Now passes into the String parameter through implicit conversion, so the
        ' printed date follows the current culture's format.
        e.Graphics.DrawString(DateTime.Now(), tcname_font, Brushes.Black, 400, 130)






        e.Graphics.DrawString("INPUT", span, Brushes.Black, 100, 200)
        e.Graphics.DrawString("Type", tcname_font, Brushes.Black, 100, 230)
        e.Graphics.DrawString(tcname, tcname_font, Brushes.Black, 400, 230)


        e.Graphics.DrawString("Full Range", tcname_font, Brushes.Black, 100, 260)
        e.Graphics.DrawString(range, tcname_font, Brushes.Black, 400, 260)

        e.Graphics.DrawString("Filter", tcname_font, Brushes.Black, 100, 290)
        e.Graphics.DrawString("N/A", tcname_font, Brushes.Black, 400, 290)

        e.Graphics.DrawString("Units", tcname_font, Brushes.Black, 100, 320)
        e.Graphics.DrawString(units, tcname_font, Brushes.Black, 400, 320)


        e.Graphics.DrawString("OUTPUT", span, Brushes.Black, 100, 400)
        e.Graphics.DrawString("Type", tcname_font, Brushes.Black, 100, 430)
        e.Graphics.DrawString("Two wire (4 to 20) mA", tcname_font, Brushes.Black, 400, 430)

        e.Graphics.DrawString("Low range (4 mA)", tcname_font, Brushes.Black, 100, 460)
        ' low_range and high_range are printed as stored, with the same unit text as the input
        ' section. They are the values mapped to 4 mA and 20 mA.
        e.Graphics.DrawString(Convert.ToString(CON.low_range) + "  " + units, tcname_font, Brushes.Black, 400, 460)

        e.Graphics.DrawString("High range (20 mA)", tcname_font, Brushes.Black, 100, 490)
        e.Graphics.DrawString(Convert.ToString(CON.high_range) + "  " + units, tcname_font, Brushes.Black, 400, 490)

        e.Graphics.DrawString("Burnout", tcname_font, Brushes.Black, 100, 520)
        ' Only up_scale = 1 prints Up Scale. Every other value prints Down Scale.
        If CON.up_scale = 1 Then

            e.Graphics.DrawString("Up Scale", tcname_font, Brushes.Black, 400, 520)
        Else
            e.Graphics.DrawString("Down Scale", tcname_font, Brushes.Black, 400, 520)
        End If
        ' The two fonts are created on every page call, so they are disposed here to release their
        ' GDI handles.
        span.Dispose()
        tcname_font.Dispose()


    End Sub

    ''' <summary>
    ''' Shows the printer panel and refreshes the list. It then immediately reapplies whichever
    ''' entry is selected, which after ListAvailablePrinters is the current default.
    ''' </summary>
    Private Sub SetPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPrinter.Click
        panelPrinterList.Visible = True
        ListAvailablePrinters()
        If Not SetDefaultSystemPrinter3(ListBox1.SelectedItem) Then
            MessageBox.Show("Error occured will trying to set the default printer!")

        End If

    End Sub

    ''' <summary>
    ''' editorToconfig runs first so that PrintPage, which reads only CON, prints the values
    ''' currently in the editor.
    ''' </summary>
    Private Sub SendToPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendToPrinter.Click

        'Set the numbers of copies
        editorToconfig()
        Me.PrintDocument1.PrinterSettings.Copies = CType(1, Short)
        Me.PrintDocument1.Print()

    End Sub

    ''' <summary>
    ''' Applies the printer the user picked in ListBox1. SelectedItem is an Object handed to a
    ''' String parameter, so it converts implicitly.
    ''' </summary>
    Private Sub SetdefaultPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetdefaultPrinter.Click

        If Not SetDefaultSystemPrinter3(ListBox1.SelectedItem) Then
            MessageBox.Show("Error occured will trying to set the default printer!")
        End If

        panelPrinterList.Visible = False

    End Sub


    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click


        PanelCal.Visible = True

    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False

    End Sub
    ''' <summary>
    ''' Reads the stored calibration block from the device and shows it. The mV points get one
    ''' decimal place and the mA points get three, so lo_ma 4.0012 shows as "4.001".
    ''' </summary>
    Private Sub cmdReadCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadCal.Click

        Dim cal_return As UNIVERSAL_CALIBRATION
        ' With Resume Next below, an error jumps here, shows a message, and then continues at the
        ' statement after the one that failed. The body runs on to its own Exit Sub, and Timer1
        ' and the cursor are restored again.
        On Error GoTo errorLabel
        Dim myftStatus As FT_ERRORS
        Timer1.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        myftStatus = Command_READ_UNIVERSAL_CAL(dserial, cal_return)

        If myftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Error reading calibration")
        Else

            txtCal0_0mV.Text = Format(cal_return.lo_mv, "###0.0")
            txtCal200_0mV.Text = Format(cal_return.hi_mv, "###0.0")
            TxtCalData_4_0mA_1.Text = Format(cal_return.lo_ma, "###0.000")
            TxtCalData_19_5mA_1.Text = Format(cal_return.hi_mA, "##0.000")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

errorLabel:
        MsgBox("Error reading calibration")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Resume Next
    End Sub

    ''' <summary>
    ''' Stores the measured low-end output current. The value is accepted only between 3.8 and 4.2
    ''' mA. The method reads the whole calibration block, replaces only lo_ma and writes the block
    ''' back, so every other calibration field keeps its device value.
    ''' </summary>
    Private Sub ButtonCal4mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal4mA_1.Click

        Dim CAL_NEW As UNIVERSAL_CALIBRATION

        On Error GoTo errorLabel2
        Dim myftStatus As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        ' CDbl throws on empty or non-numeric text, which goes to errorLabel2. Because that label
        ' ends with Exit Sub, nothing is written.
        If CDbl(txtCalSample_1.Text) < 3.8 Or CDbl(txtCalSample_1.Text) > 4.2 Then
            MsgBox("Cal 4.0 mA out of range please check ")

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        myftStatus = Command_READ_UNIVERSAL_CAL(dserial, CAL_NEW)

        If myftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        CAL_NEW.lo_ma = CDec(txtCalSample_1.Text)

        ' A failed write is reported but does not stop the steps below. Retransmission is still
        ' re-enabled and the buttons are still hidden.
        myftStatus = Command_SET_CAL(dserial, CAL_NEW)
        If myftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If

        ' Re-enabling retransmission returns the output to normal operation after a preset.
        myftStatus = Command_ENABLE_RETRAN(dserial)
        If myftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If

        ' Both Cal buttons are hidden, so another calibration first needs a press of the matching
        ' preset button.
        ButtonCal4mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample_1.Text = ""

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

errorLabel2:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Same flow as the 4 mA handler, but it writes hi_mA. The accepted range is 18.1 to 21.1 mA,
    ''' so 20.05 passes and 17.9 is rejected.
    ''' </summary>
    Private Sub ButtonCal19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCal19_5mA_1.Click
        Dim CAL_NEW As UNIVERSAL_CALIBRATION
        On Error GoTo errorLabel3
        Dim myftStatus As FT_ERRORS

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        If CDbl(txtCalSample_1.Text) < 18.1 Or CDbl(txtCalSample_1.Text) > 21.1 Then
            MsgBox("Cal 20.0 mA out of range please check ")

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        myftStatus = Command_READ_UNIVERSAL_CAL(dserial, CAL_NEW)

        If myftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")

            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        CAL_NEW.hi_mA = CDec(txtCalSample_1.Text)


        myftStatus = Command_SET_CAL(dserial, CAL_NEW)
        If myftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal did not work ")
        End If

        myftStatus = Command_ENABLE_RETRAN(dserial)
        If myftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Enable re-tran  did not work due to communication error")
        End If

        ButtonCal4mA_1.Visible = False
        ButtonCal19_5mA_1.Visible = False
        txtCalSample_1.Text = ""

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

errorLabel3:
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub


    End Sub


    ''' <summary>
    ''' Sends the 4 mA preset command and clears any old sample. It then reveals ButtonCal4mA_1 so
    ''' the measured current can be entered. The button is shown even when the command's status is
    ''' not OK.
    ''' </summary>
    Private Sub ButtonPreset4_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset4_5mA_1.Click

        Dim myftStatus As FT_ERRORS
        On Error GoTo errorLabel
        txtCalSample_1.Text = ""

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        myftStatus = Command_PRESET_4mA_COUNT(dserial)
        If myftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 4mA  did not work due to communication error")
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal4mA_1.Visible = True

        Exit Sub

errorLabel:

        MsgBox("Cal 4mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next continues at the statement after the one that failed, so the rest of the
        ' body still runs. That can include showing the Cal button.
        Resume Next


    End Sub

    ''' <summary>
    ''' The 20 mA counterpart of the 4 mA preset: it clears the sample, sends the preset and reveals
    ''' ButtonCal19_5mA_1.
    ''' </summary>
    Private Sub ButtonPreset19_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset19_5mA_1.Click
        Dim myftStatus As FT_ERRORS
        On Error GoTo errorLabel
        txtCalSample_1.Text = ""

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        myftStatus = Command_PRESET_20mA_COUNT(dserial)
        If myftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("Cal 20 mA  did not work due to communication error")
        End If


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ButtonCal19_5mA_1.Visible = True

        Exit Sub

errorLabel:

        MsgBox("Cal 20 mA  did not work ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub


    ''' <summary>
    ''' Asks the device to calibrate its 0 mV point. After a successful status it waits 2000 ms
    ''' before calling ToolStripButton1_Click, and only then does Timer1 resume.
    ''' </summary>
    Private Sub ButtonCalmV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCalmV.Click
        Dim xconfig_data As New CONFIG_DATA

        Dim myftStatus As FT_ERRORS

        On Error GoTo errorLabel

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        myftStatus = Command_SELF_CAL_VALNOTRA2XX_0mv(dserial)


        If myftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("0mV Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The 2000 ms pause gives the device time to finish before the next exchange.
        d2xx.Sleep(2000)

        ToolStripButton1_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

errorLabel:

        MsgBox("0mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' Handles the 50 mV self-calibration. Its timing and sequence are the same as the 0 mV
    ''' handler.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim xconfig_data As New CONFIG_DATA

        Dim myftStatus As FT_ERRORS

        On Error GoTo errorLabel

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        myftStatus = Command_SELF_CAL_VALNOTRA2XX_50mv(dserial)

        If myftStatus <> FT_ERRORS.FT_OK Then
            MsgBox("50mV Cal did not work due to communication error")
            Timer1.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        d2xx.Sleep(2000)

        ToolStripButton1_Click(1, Nothing)


        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub

errorLabel:

        MsgBox("50mV  Cal did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next

    End Sub

    ''' <summary>
    ''' Loads default values into the editor, clears process data, converts the editor into CON, and
    ''' sends CON to the device. Both editorToconfig and config_to_device return True on failure.
    ''' Either failure falls through to errorLabel, which flags UPDATE DEVICE.
    ''' </summary>
    Private Sub ButtonFactoryReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFactoryReset.Click

        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor


        DefaultToEditor()

        Me.Cursor = Cursors.WaitCursor

        ' The handler is armed only here, so an error inside DefaultToEditor is not caught by
        ' errorLabel.
        On Error GoTo errorLabel

        Dim myftStatus As Boolean

        clear_process_data()

        myftStatus = editorToconfig()
        ' A True result from editorToconfig does nothing in this branch and then falls through to
        ' errorLabel.
        If myftStatus Then

        Else
            myftStatus = config_to_device()

            If myftStatus Then
                GoTo errorLabel
            Else
                ' Success path: Timer1 resumes and the warning text is cleared before the method
                ' returns.
                Timer1.Enabled = True
                Me.Cursor = Cursors.Default
                Warning.Text = ""

                Exit Sub
            End If

        End If



' This label is reached by the GoTo, by falling through, or by a runtime error. Each route leaves
' the warning visible so the user knows the device still needs writing.
errorLabel:
        MsgBox("error loading data")
        Me.Cursor = Cursors.Default
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
        Warning.Text = "UPDATE DEVICE"

    End Sub

    Private Sub ToolStripButton1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseEnter
        ToolStripButton1.Image = My.Resources.power26_red
    End Sub

    Private Sub ToolStripButton1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.MouseLeave
        ToolStripButton1.Image = My.Resources.power26

    End Sub


    ''' <summary>
    ''' Each tick swaps the write icon between two frames and flips writeicon. At the 200 ms
    ''' interval set on hover, one full blink takes 400 ms.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If writeicon Then
            ToolStripButtonWrite.Image = My.Resources.download61_blue

        Else
            ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow

        End If

        writeicon = Not writeicon

    End Sub

    Private Sub ToolStripButtonWrite_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseEnter

        Timer2.Enabled = True
        Timer2.Interval = 200

    End Sub

    ''' <summary>
    ''' Stopping the timer alone would leave whichever frame was last shown. Setting the plain image
    ''' restores a known state.
    ''' </summary>
    Private Sub ToolStripButtonWrite_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWrite.MouseLeave

        Timer2.Enabled = False
        ToolStripButtonWrite.Image = My.Resources.download61

    End Sub

    ''' <summary>
    ''' Does for the read icon what Timer2 does for the write icon, using readicon as its frame
    ''' flag.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If readicon Then
            ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow

        Else
            ToolStripButtonRead.Image = My.Resources.upload36

        End If

        readicon = Not readicon

    End Sub

    Private Sub ToolStripButtonRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseEnter

        Timer3.Enabled = True
        Timer3.Interval = 200

    End Sub

    Private Sub ToolStripButtonRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonRead.MouseLeave
        Timer3.Enabled = False
        ToolStripButtonRead.Image = My.Resources.upload36
    End Sub

    ''' <summary>
    ''' Blinks the scan icon while recording. It alternates two images each 200 ms tick and flips
    ''' recordicon.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If recordicon Then
            ToolStripButtonScan.Image = My.Resources.record8red

        Else
            ToolStripButtonScan.Image = My.Resources.record8withoutcircle

        End If

        recordicon = Not recordicon

    End Sub

    ''' <summary>
    ''' Hovering shows the red record image. This handler does not start or stop Timer4.
    ''' </summary>
    Private Sub ToolStripButtonScan_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonScan.MouseEnter
        ToolStripButtonScan.Image = My.Resources.record8red

    End Sub


End Class
