' Event handlers for a two-channel configuration editor. Edits made in text boxes, up-downs, radio
' buttons and grids are copied into the per-channel configuration objects DATA_1 and DATA_2, and
' ToolStripWarning is shown to flag the change. Most handlers return at once while the shared
' loading flag is True, so filling controls from code does not write back into the configuration.
' Saves first copy the editor into the configuration with EditorToConfig and then write XML; loads
' read XML with get_xml and push it back with ConfigToEditor. start_scan logs a header row and one
' reading, then enables Timerscan, whose ticks repeat the read-and-log until RECORD_HALT equals 1.
Imports System.Management
Imports System.ComponentModel

Partial Public Class VALNOTRA1750_M
    Inherits System.Windows.Forms.Form

#Region "CH1 "
    ''' <summary>
    ''' Builds the channel 1 breakpoint table from DATA_1.inputLin, where pairs are interleaved:
    ''' even index is the input value, odd index the process value. The row count comes from
    ''' inputInt(2). For example, with inputInt(2) = 3 and inputLin = -55, -55, 0, 0, 55, 55, the
    ''' rows are (-55, -55), (0, 0), (55, 55). A count of 0 gives a table with only the two column
    ''' headers.
    ''' </summary>
    Function X_Y_Table1() As DataTable
        Dim i As Byte
        Dim dt As New DataTable()

        dt.Clear()
        ' The first header is the channel 1 input units text, and the second is the process units
        ' in brackets, such as "(PV)". Both columns are typed Decimal, so the formatted strings
        ' added below are converted back to numbers.
        dt.Columns.Add(input_units1, GetType(Decimal))
        dt.Columns.Add("(" + DATA_1.unitsString + ")", GetType(Decimal))

        ' i is a Byte, so the point count must fit in 0 to 255. Row i reads inputLin(2i-2) and
        ' inputLin(2i-1).
        For i = 1 To DATA_1.inputInt(2)
            dt.Rows.Add(Format((DATA_1.inputLin((i - 1) * 2)), "#0.000"), Format((DATA_1.inputLin(1 + ((i - 1) * 2))), "######0.000"))
        Next

        Return dt
    End Function
    ''' <summary>
    ''' Channel 2 version of X_Y_Table1. It reads DATA_2 and input_units2 with the same pair layout
    ''' and row count rule.
    ''' </summary>
    Function X_Y_Table2() As DataTable
        Dim i As Byte
        Dim dt As New DataTable()

        dt.Clear()
        dt.Columns.Add(input_units2, GetType(Decimal))
        dt.Columns.Add("(" + DATA_2.unitsString + ")", GetType(Decimal))
        For i = 1 To DATA_2.inputInt(2)
            dt.Rows.Add(Format((DATA_2.inputLin((i - 1) * 2)), "#0.000"), Format((DATA_2.inputLin(1 + ((i - 1) * 2))), "######0.000"))
        Next
        Return dt
    End Function
    ''' <summary>
    ''' Validates an edited channel 1 grid cell before it is committed. Setting e.Cancel keeps the
    ''' user in the cell until the value is acceptable. Column 0 holds input signal values and
    ''' column 1 holds process values; edits in other columns pass unchecked.
    ''' </summary>
    Private Sub DataGridChannel1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel1.CellValidating
        If e.ColumnIndex = 0 Then
            Dim point As Drawing.Point = Me.DataGridChannel1.CurrentCellAddress
            ' The row is taken from CurrentCellAddress rather than e.RowIndex. It decides whether
            ' the range check below applies.
            Dim row As Integer = point.Y ' Gives you the cell which is begin edited.     
            ' IsNumeric is False for an empty or blank cell, so clearing a cell is rejected like
            ' any other non-numeric text.
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")

                e.Cancel = True


            Else
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
                ' Only row 0 is exempt from the ±55 limit. For example, 60 typed in row 0 is
                ' accepted, but 60 in row 2 is rejected. The bounds are inclusive, so 55.0 and
                ' -55.0 pass.
                If row > 0 Then  'not first row then
                    ' The comparison converts the object value to a number at run time. This is
                    ' only reached after IsNumeric has passed.
                    If (e.FormattedValue > 55.0) Or (e.FormattedValue < -55.0) Then
                        MessageBox.Show("values must be withing  input signal range")
                        e.Cancel = True
                        Exit Sub
                    Else
                        DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
                    End If
                End If
            End If
            Exit Sub
        End If

        ' Process values are limited to ±10000 inclusive in every row, including row 0. For
        ' example, 10000 passes and 10000.1 is rejected.
        If e.ColumnIndex = 1 Then
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")

                e.Cancel = True
            Else
                DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
                If (e.FormattedValue > 10000.0) Or (e.FormattedValue < -10000.0) Then
                    MessageBox.Show("Values must be withing  process range of -10000.0 to 10000.0 units")
                    e.Cancel = True
                Else
                    DataGridChannel1.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same checks as the channel 1 handler, applied to DataGridChannel2. In column 0 this handler
    ''' does not clear the row ErrorText.
    ''' </summary>
    Private Sub DataGridChannel2_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridChannel2.CellValidating

        If e.ColumnIndex = 0 Then
            Dim point As Drawing.Point = Me.DataGridChannel2.CurrentCellAddress
            Dim row As Integer = point.Y ' Gives you the cell which is begin edited.     
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")

                e.Cancel = True


            Else
                If row > 0 Then  'not first row then
                    If (e.FormattedValue > 55.0) Or (e.FormattedValue < -55.0) Then
                        MessageBox.Show("values must be withing  input signal range")
                        e.Cancel = True

                        Exit Sub
                    End If
                End If
            End If
            Exit Sub

        End If

        'This is process reading for channel 2
        If e.ColumnIndex = 1 Then
            ' Non-numeric or blank process values are rejected before the numeric range comparison
            ' below.
            If Not IsNumeric(e.FormattedValue) Then
                MessageBox.Show("Signal value must be a numeric value.")

                e.Cancel = True
            Else
                DataGridChannel2.Rows(e.RowIndex).ErrorText = Nothing
                If (e.FormattedValue > 10000.0) Or (e.FormattedValue < -10000.0) Then
                    MessageBox.Show("Values must be withing  process range of -10000.0 to 10000.0 units")
                    e.Cancel = True
                Else
                    DataGridChannel2.Rows(e.RowIndex).ErrorText = Nothing
                End If
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The combo index is stored directly as the output source code in outAnaInt(1).
    ''' ConfigToEditor(1) then refreshes the channel 1 controls from the updated configuration.
    ''' There is no loading guard here.
    ''' </summary>
    Private Sub cboOut1Source_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboOut1Source.SelectedIndexChanged
        DATA_1.outAnaInt(1) = cboOut1Source.SelectedIndex
        ConfigToEditor(1)
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' These KeyPress handlers have no Handles clause, so they run only when attached to a control
    ''' with AddHandler. A True result from TrapKey marks the key as handled, which suppresses that
    ''' character.
    ''' </summary>
    Private Sub txtIn1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtIn1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub
#End Region

#Region "CH2"
    Private Sub txtIn2ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtIn2ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

#End Region

#Region "Common"
    ''' <summary>
    ''' Unlike the units handlers, there is no loading guard. Setting the text from code also writes
    ''' DATA_1.tag_number and shows the warning.
    ''' </summary>
    Private Sub txtTagNumber1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber1.TextChanged
        DATA_1.tag_number = txtTagNumber1.Text

        ToolStripWarning.Visible = True
    End Sub
    Private Sub txtTagNumber2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTagNumber2.TextChanged
        DATA_2.tag_number = txtTagNumber2.Text

        ToolStripWarning.Visible = True
    End Sub
    Private Sub txtIn1ProcessUnits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn1ProcessUnits.TextChanged
        ' Skipped during loading so that filling the box from the configuration does not trigger
        ' ConfigToEditor again.
        If loading = True Then Exit Sub
        DATA_1.unitsString = txtIn1ProcessUnits.Text
        lblOut1ProcessUnits.Text = DATA_1.unitsString 'label 
        ' After the units change, ConfigToEditor(1) pushes the configuration back to the channel 1
        ' controls, and the output units label is kept in step.
        ConfigToEditor(1)
        ToolStripWarning.Visible = True
    End Sub
    Private Sub txtIn2Processunits_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIn2Processunits.TextChanged
        ' Channel 2 mirror of the channel 1 units handler, with the same loading guard.
        If loading = True Then Exit Sub

        DATA_2.unitsString = txtIn2Processunits.Text
        lblOut2ProcessUnits.Text = DATA_2.unitsString

        ConfigToEditor(2)
        ToolStripWarning.Visible = True

    End Sub


#End Region


    'too check text box entries are double
    Private Sub txtOut1ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut1ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    Private Sub txtOut2ProcessLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub
    Private Sub txtOut2ProcessHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = XML_file_Handler.TrapKey(Asc(e.KeyChar))
    End Sub

    'main toolbar
    Private Sub ToolStripButtonFileSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        ' Moving focus to txtTagNumber1 takes it away from any grid cell or up-down still being
        ' edited. That lets the pending edit be validated and committed before EditorToConfig
        ' reads the controls.
        Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        EditorToConfig(1)
        EditorToConfig(2)
        ' Both channels are copied into the configuration before writing. The False flag is what
        ' separates this from the working save, which passes True.
        XML_file_Handler.Save_Xml(False, VALNOTRA1750_MODEL)
        Cursor = Cursors.Default
    End Sub
    Private Sub ToolStripButtonFileLoad_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Cursor = Cursors.WaitCursor
        ' Live readout labels are blanked so that readings from before the load are not shown
        ' against the newly loaded configuration.
        lblIn1Signal.Text = " "
        lblIn2Signal.Text = " "
        lblCh1Proces.Text = " "
        lblCh2Process.Text = " "
        lblOut1Signal.Text = " "
        lblOut2Signal.Text = " "
        lblCh1ProcessOut.Text = ""
        lblCh2ProcessOut.Text = ""
        lblCh1PerOut.Text = " "
        lblCh2PerOut.Text = " "

        lblconditionedInSignal1.Text = " "
        lblconditionedInSignal2.Text = " "


        ' The XML must be read into the configuration before ConfigToEditor copies it into the
        ' controls for each channel.
        get_xml(False, VALNOTRA1750_MODEL)

        ConfigToEditor(1)
        ConfigToEditor(2)



        Cursor = Cursors.Default
        ToolStripWarning.Visible = True

    End Sub



    ''' <summary>
    ''' Same sequence as the file load, but get_xml is called with True.
    ''' </summary>
    Private Sub ToolStripButton1WorkingLoad_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Cursor = Cursors.WaitCursor
        lblIn1Signal.Text = " "
        lblIn2Signal.Text = " "
        lblCh1Proces.Text = " "
        lblCh2Process.Text = " "
        lblOut1Signal.Text = " "
        lblOut2Signal.Text = " "
        lblCh1PerOut.Text = " "
        lblCh2PerOut.Text = " "
        lblCh1ProcessOut.Text = ""
        lblCh2ProcessOut.Text = ""
        lblconditionedInSignal1.Text = " "
        lblconditionedInSignal2.Text = " "


        get_xml(True, VALNOTRA1750_MODEL)

        ConfigToEditor(1)
        ConfigToEditor(2)

        Cursor = Cursors.Default
        ToolStripWarning.Visible = True

    End Sub
    ''' <summary>
    ''' Mirrors the file save but passes True to Save_Xml. It also turns the working-load button
    ''' text red.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ToolStripButton1WorkingLoad.ForeColor = Color.Red
        Cursor = Cursors.WaitCursor
        txtTagNumber1.Focus()
        EditorToConfig(1)
        EditorToConfig(2)
        Save_Xml(True, VALNOTRA1750_MODEL)

        Cursor = Cursors.Default
    End Sub

    Private Sub DataGridChannel1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel1.CellContentClick
        ' Clicking cell content re-sorts the grid ascending by column 0, the input signal column.
        ' The breakpoints then read in increasing input order.
        DataGridChannel1.Sort(DataGridChannel1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        ToolStripWarning.Visible = True
    End Sub

    Private Sub DataGridChannel2_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridChannel2.CellContentClick
        DataGridChannel2.Sort(DataGridChannel2.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Only prepares the monitor panel: it shows the screen button, hides the halt button and
    ''' resets the scan rate to 1. No reading is taken here.
    ''' </summary>
    Private Sub ToolStripButtonScan_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonScan.Click

        PanelMonitor.Visible = True

        ButtonHalt.Visible = False
        ButtonScreen.Visible = True
        ButtonScreen.BackColor = Color.LightGray
        ScanRate.Value = 1

        lblMonitor.Text = "RECORD"
        lblMonitor.ForeColor = Color.Black

    End Sub
    Private Sub start_scan()
        Cursor = Cursors.WaitCursor
        ' Any run-time error from here on jumps to err. That path stops the timer, clears USB_Busy
        ' and reports Err.Description.
        On Error GoTo err
        ToolStripButtonScan.ForeColor = Color.Green
        Cursor = Cursors.WaitCursor

        ' The True call writes the header row. Its ten column titles line up one for one with
        ' Data_1X to Data_10X in the data row logged below with False.
        log("Event", "Ch1 Sig In", "Ch1 Sig Damped ", "Ch1 PV ", "CH1 PV OUT", "Ch1 signal Out", "Ch2 Sig In", "Ch2 Sig Damped", "Ch2 PV", "CH2 PV OUT", "Ch2 signal Out", True, VALNOTRA1750_MODEL + "Adv", Supplier_Name)
        ' The USB timeout handling runs and USB_Busy is set before any read_data call. Each timer
        ' tick repeats the same order.
        USB_Timeout()
        USB_Busy = True
        initiliseUsbTimeout()
        Cursor = Cursors.WaitCursor

        lblIn1Signal.Text = " "
        lblIn2Signal.Text = " "
        lblCh1Proces.Text = " "
        lblCh2Process.Text = " "
        lblOut1Signal.Text = " "
        lblOut2Signal.Text = " "
        lblCh1PerOut.Text = " "
        lblCh2PerOut.Text = " "
        lblCh1ProcessOut.Text = ""
        lblCh2ProcessOut.Text = ""
        lblconditionedInSignal1.Text = " "
        lblconditionedInSignal2.Text = " "
        lblCh1ProcessOut.Text = ""
        lblCh2ProcessOut.Text = ""


        ' BLOCK_ADDRESS is reset to 0 before reading, here and on every tick.
        BLOCK_ADDRESS = 0
        ReadComms.read_data(1, &H0, &H0, &H0, &H30, VendorID, ProductID)
        ReadComms.read_data(1, &H0, &H0, &H0, &H30, VendorID, ProductID)

        log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, VALNOTRA1750_MODEL + "Adv", Supplier_Name)

        ' EventCount numbers each logged row. The first data row uses its current value, and
        ' Timerscan_Tick resets it to 0 when recording halts.
        EventCount = EventCount + 1
        Cursor = Cursors.Default
        ' Enabling Timerscan hands further readings over to Timerscan_Tick.
        Timerscan.Enabled = True


        Cursor = Cursors.Default
        Timerscan.Enabled = True
        Exit Sub
' Error path. It undoes what start_scan set up so that scanning is left stopped and the USB is not
' marked busy.
err:
        Cursor = Cursors.Default
        Timerscan.Enabled = False
        ToolStripButtonScan.ForeColor = Color.Black
        USB_Busy = False
        MessageBox.Show("Scan could not be started: " + Err.Description)
    End Sub

    ''' <summary>
    ''' Each tick either shuts recording down or takes one more reading and logs it.
    ''' </summary>
    Private Sub Timerscan_Tick(sender As System.Object, e As System.EventArgs) Handles Timerscan.Tick

        Cursor = Cursors.WaitCursor

        ' When RECORD_HALT is 1, the timer is stopped, the monitor controls are hidden, the screen
        ' button is reset to START and EventCount is zeroed. No reading is taken on that tick.
        If RECORD_HALT = 1 Then
            Timerscan.Enabled = False
            PanelMonitor.Visible = False

            ButtonHalt.Visible = False
            ButtonScreen.Visible = False
            ButtonScreen.BackColor = Color.LightGray
            Timerscan.Enabled = False
            ButtonScreen.Text = "START"
            EventCount = 0
            Cursor = Cursors.Default
            Exit Sub
        Else

            ' Otherwise the tick repeats the start_scan steps: set up the USB timeout, mark
            ' USB_Busy, and blank the readouts. It also blanks lblprocessoutToCh1 and
            ' lblprocessoutToCh2, which start_scan does not.
            USB_Timeout()
            USB_Busy = True

            initiliseUsbTimeout()
            Cursor = Cursors.WaitCursor

            lblIn1Signal.Text = " "
            lblIn2Signal.Text = " "
            lblCh1Proces.Text = " "
            lblCh2Process.Text = " "
            lblOut1Signal.Text = " "
            lblOut2Signal.Text = " "
            lblCh1PerOut.Text = " "
            lblCh2PerOut.Text = " "

            lblconditionedInSignal1.Text = " "
            lblconditionedInSignal2.Text = " "

            lblprocessoutToCh1.Text = ""
            lblprocessoutToCh2.Text = ""


            lblCh1ProcessOut.Text = ""
            lblCh2ProcessOut.Text = ""

            BLOCK_ADDRESS = 0
            ' Reads once per tick, then logs the ten values with the current EventCount and
            ' advances it.
            ReadComms.read_data(1, &H0, &H0, &H0, &H30, VendorID, ProductID)

            log(EventCount, Data_1X, Data_2X, Data_3X, Data_4X, Data_5X, Data_6X, Data_7X, Data_8X, Data_9X, Data_10X, False, VALNOTRA1750_MODEL + "Adv", Supplier_Name)

            EventCount = EventCount + 1
            Cursor = Cursors.Default
        End If

    End Sub

    Private Sub UpDownOut1High_ValueChanged(sender As System.Object, e As System.EventArgs) Handles UpDownOut1High.ValueChanged
        If loading = True Then Exit Sub
        ' outAnaValue(5) holds the channel 1 output high end and outAnaValue(4) the low end. The
        ' radio handlers below set these two together, for example 4 and 20 for mA.
        DATA_1.outAnaValue(5) = UpDownOut1High.Value
        ToolStripWarning.Visible = True
    End Sub
    Private Sub UpDownOut2Low_ValueChanged(sender As System.Object, e As System.EventArgs) Handles UpDownOut2Low.ValueChanged
        If loading = True Then Exit Sub
        ' Channel 2 output low end. It is skipped during loading so that filling the up-down from
        ' the configuration does not write it back.
        DATA_2.outAnaValue(4) = UpDownOut2Low.Value
        ToolStripWarning.Visible = True
    End Sub
    ''' <summary>
    ''' These GotFocus handlers do nothing beyond the loading check.
    ''' </summary>
    Private Sub upDownOut1Low_GotFocus(sender As System.Object, e As System.EventArgs) Handles upDownOut1Low.GotFocus
        If loading = True Then Exit Sub

    End Sub
    Private Sub UpDownOut1High_GotFocus(sender As System.Object, e As System.EventArgs) Handles UpDownOut1High.GotFocus
        If loading = True Then Exit Sub

    End Sub
    Private Sub UpDownOut2High_GotFocus(sender As System.Object, e As System.EventArgs) Handles UpDownOut2High.GotFocus
        If loading = True Then Exit Sub

    End Sub
    Private Sub UpDownOut2Low_GotFocus(sender As System.Object, e As System.EventArgs) Handles UpDownOut2Low.GotFocus
        If loading = True Then Exit Sub

    End Sub

    Private Sub UpDownOut2High_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownOut2High.ValueChanged
        If loading = True Then Exit Sub
        DATA_2.outAnaValue(5) = UpDownOut2High.Value
        ToolStripWarning.Visible = True
    End Sub

    Private Sub UpDownOut2Error_GotFocus(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub UpDownOut1Error_GotFocus(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Runs for both checking and unchecking. Only the button that becomes checked acts, because
    ''' the Else branch is empty.
    ''' </summary>
    Private Sub RadButtOut1mA_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles RadButtOut1mA.CheckedChanged
        If loading = True Then Exit Sub
        If RadButtOut1mA.Checked = True Then
            ' Minimum and Maximum are widened before Value is set. Assigning 20 while Maximum is
            ' still the volts limit of 10.1 would be out of range for a NumericUpDown.
            upDownOut1Low.Minimum = 0.0
            upDownOut1Low.Maximum = 21.5
            UpDownOut1High.Minimum = 0.0
            UpDownOut1High.Maximum = 21.5
            If loading = False Then
                ' outAnaInt(0) = 0 selects mA output, against 1 for volts. The defaults are a 4 to
                ' 20 span with outAnaValue(2) at 21.5.
                DATA_1.outAnaInt(0) = 0
                DATA_1.outAnaValue(4) = 4
                DATA_1.outAnaValue(5) = 20
                DATA_1.outAnaValue(2) = 21.5
                ' Setting Value raises ValueChanged. Since loading is False,
                ' UpDownOut1High_ValueChanged writes 20 into outAnaValue(5) again, which matches
                ' the value set above.
                upDownOut1Low.Value = 4
                UpDownOut1High.Value = 20

            End If
            ' The load compensation controls are hidden for mA output and shown again by the volts
            ' handler.
            lblLoadCompCH1.Visible = False
            ValueLoadComCH1.Visible = False
            ToolStripWarning.Visible = True
        Else

        End If

    End Sub

    Private Sub RadButtOut1Volts_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles RadButtOut1Volts.CheckedChanged
        If loading = True Then Exit Sub
        If RadButtOut1Volts.Checked = True Then
            ' Lowering Maximum to 10.1 while the high value is 20 clamps it to 10.1, which raises
            ' ValueChanged. The writes below then settle the high end at 10.
            upDownOut1Low.Minimum = 0.0
            upDownOut1Low.Maximum = 10.1
            UpDownOut1High.Minimum = 0.0
            UpDownOut1High.Maximum = 10.1

            If loading = False Then
                ' 1 selects volts output. The defaults are a 0 to 10 span with outAnaValue(2) at
                ' 10.05.
                DATA_1.outAnaInt(0) = 1

                ' must load divider values
                DATA_1.outAnaValue(4) = 0
                DATA_1.outAnaValue(5) = 10
                DATA_1.outAnaValue(2) = 10.05

                upDownOut1Low.Value = 0.0
                UpDownOut1High.Value = 10

            End If
            ToolStripWarning.Visible = True
            lblLoadCompCH1.Visible = True
            ValueLoadComCH1.Visible = True
        Else


        End If
    End Sub

    ''' <summary>
    ''' Channel 2 version of the mA output handler, with the same range-before-value order and the
    ''' same defaults.
    ''' </summary>
    Private Sub RadButtOut2mA_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles RadButtOut2mA.CheckedChanged
        If loading = True Then Exit Sub
        If RadButtOut2mA.Checked = True Then
            UpDownOut2Low.Minimum = 0.0
            UpDownOut2Low.Maximum = 21.5
            UpDownOut2High.Minimum = 0.0
            UpDownOut2High.Maximum = 21.5
            If loading = False Then
                DATA_2.outAnaInt(0) = 0
                DATA_2.outAnaValue(4) = 4
                DATA_2.outAnaValue(5) = 20
                DATA_2.outAnaValue(2) = 21.5
                UpDownOut2Low.Value = 4
                UpDownOut2High.Value = 20
            End If
            ToolStripWarning.Visible = True
            lblLoadCompCH2.Visible = False
            ValueLoadComCH2.Visible = False
        Else


        End If

    End Sub

    ''' <summary>
    ''' Channel 2 version of the volts output handler. It shows the channel 2 load compensation
    ''' controls.
    ''' </summary>
    Private Sub RadButtOut2Volts_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles RadButtOut2Volts.CheckedChanged
        If loading = True Then Exit Sub
        If RadButtOut2Volts.Checked = True Then
            UpDownOut2Low.Minimum = 0.0
            UpDownOut2Low.Maximum = 10.1
            UpDownOut2High.Minimum = 0.0
            UpDownOut2High.Maximum = 10.1
            If loading = False Then
                DATA_2.outAnaInt(0) = 1
                DATA_2.outAnaValue(4) = 0
                DATA_2.outAnaValue(5) = 10
                DATA_2.outAnaValue(2) = 10.05
                UpDownOut2Low.Value = 0.0
                UpDownOut2High.Value = 10

            End If
            ToolStripWarning.Visible = True
            lblLoadCompCH2.Visible = True
            ValueLoadComCH2.Visible = True
        Else


        End If

    End Sub

    ''' <summary>
    ''' Switching channel 1 input to mA resets the whole channel 1 input and output configuration to
    ''' defaults, then refreshes the editor.
    ''' </summary>
    Private Sub RadButtIn1mA_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles RadButtIn1mA.CheckedChanged
        Dim j As Integer
        If loading = True Then Exit Sub
        If RadButtIn1mA.Checked = True Then
            input_units1 = "mA"
            lblCh1DampingDescription.Text = "Damping Seconds/mA"
            ' Setting this text raises txtIn1ProcessUnits_TextChanged. Since loading is False,
            ' that handler stores "PV" in DATA_1.unitsString and calls ConfigToEditor(1).
            txtIn1ProcessUnits.Text = "PV"

            If loading = False Then
                'D.incomming variables and settings for valnotra1750-m
                DATA_1.inputLin(0) = -55
                DATA_1.inputLin(1) = -55
                DATA_1.inputLin(2) = 0
                DATA_1.inputLin(3) = 0
                DATA_1.inputLin(4) = 55
                DATA_1.inputLin(5) = 55
                DATA_1.inputLin(6) = 0
                DATA_1.inputLin(7) = 0
                DATA_1.inputInt(0) = 0 ' cutoff flag
                DATA_1.inputInt(1) = 1 'cutoff order
                ' X_Y_Table1 reads this count, so only the first three pairs appear in the grid.
                DATA_1.inputInt(2) = 3 'num points
                DATA_1.inputInt(3) = 4

                ' Together with indices 6 and 7 above, this zeroes every slot from 6 to 43. No
                ' values from an earlier, longer table remain.
                For j = 8 To 43
                    DATA_1.inputLin(j) = 0
                Next

                ' Only the up-down ranges are set here, not their values. The channel 1 output
                ' span is reset through outAnaValue(4) and (5) to 4 and 20.
                upDownOut1Low.Minimum = 0.0
                upDownOut1Low.Maximum = 21.5
                UpDownOut1High.Minimum = 0.0
                UpDownOut1High.Maximum = 21.5

                DATA_1.outAnaValue(0) = 4
                DATA_1.outAnaValue(1) = 20
                DATA_1.outAnaValue(2) = 0
                DATA_1.outAnaValue(3) = 0
                DATA_1.outAnaValue(4) = 4
                DATA_1.outAnaValue(5) = 20
                DATA_1.outAnaValue(6) = 1000  ' default at 1000 Secs
                DATA_1.outAnaValue(7) = 0

                DATA_1.outAnaInt(0) = 0
                DATA_1.outAnaInt(1) = 0
                DATA_1.outAnaInt(2) = 1
                DATA_1.outAnaInt(3) = 0

                DATA_1.outAnaInt(4) = 0


                DATA_1.outAnaInt(5) = 0

                DATA_1.outAnaInt(6) = 0
                DATA_1.outAnaInt(7) = 0

            End If

            ' Called after every default is written, so the controls show the reset configuration
            ' as a whole.
            ConfigToEditor(1)
            ToolStripWarning.Visible = True

        Else

        End If
    End Sub

End Class
