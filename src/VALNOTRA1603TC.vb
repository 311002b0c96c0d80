''' <summary>
''' Edits, stores and sends the configuration of one transmitter model, using the shared
''' VALNOTRA16x0_CONFIG structure as the single copy that controls, device and XML files exchange.
''' config_to_editor and editorToconfig move it between the structure and the controls, the Command_
''' calls move it to and from the device over the port named in dserial, and the save and load
''' routines move it to and from files. Timer1 polls for a configurator, picks dserial and enables
''' the device buttons; every device operation pauses it first and restarts it afterwards.
''' InputSetup derives the allowed span from sensor type and units and must run before stored range
''' values are applied. The Warning label flags that editor and device may differ, and a calibration
''' panel adjusts mV input and mA output points by reading the calibration record, changing one
''' field and writing it back.
''' </summary>
Public Class VALNOTRA1603TC
  ''' <summary>
  ''' connection records whether a configurator was found on the previous Timer1 tick, so the "SYNC
  ''' DEVICE" prompt is raised once per new connection rather than on every tick.
  ''' </summary>
  Dim connection, preview, edit, offset, edit_sensor As Boolean
  Dim my_filename, filename As String
  Dim logTimer As Integer
  Dim logRate As Integer
  Dim my_time As String
  Dim my_date As String
  Dim my_units As String
  Public PresentTab As Byte
  Public setup As Boolean
  Dim CallingForm As System.Object
  Dim mlabel() As Label
  Dim ConnectedTodevice As Boolean
  Dim in_min, in_max As Decimal
  ''' <summary>
  ''' Limits of the current input type and units, set only by InputSetup and applied as the Minimum
  ''' and Maximum of both range controls.
  ''' </summary>
  Dim max_process, min_process As Decimal
  ''' <summary>
  ''' Blink phases for the write, read and sync icons; each tick of the matching timer flips its
  ''' flag.
  ''' </summary>
  Dim writeicon As Boolean
  Dim readicon As Boolean
  Dim sync As Boolean
  ''' <summary>
  ''' Runs only for closes that FormClosing lets through; both timers are stopped so no poll or scan
  ''' touches the port after it is closed.
  ''' </summary>
  Private Sub VALNOTRA1603TC_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    Timer1.Enabled = False
    Timerscan.Enabled = False
    Close_Port()
  End Sub

  ''' <summary>
  ''' A user close is cancelled: the form is hidden and kept for reuse, polling stops, the port is
  ''' closed and the calling form is shown again.
  ''' </summary>
  Private Sub VALNOTRA1603TC_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    ' Only a user close is turned into a hide; a close for any other reason, such as the
    ' application ending, proceeds and reaches FormClosed.
    If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
    e.Cancel = True

    Timerscan.Enabled = False
    Timer1.Enabled = False
    Close_Port()
    Me.Hide()
    If IsNothing(CallingForm) = False Then
      CallingForm.Show()
    End If
    ' Cleared so a later close does not show the same caller again.
    CallingForm = Nothing
  End Sub


  Private Sub VALNOTRA1603TC_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    ' HELP_ON and CALIBRATION_ON decide whether the help button and the calibration entry are
    ' offered at all; the calibration panel itself always starts hidden.
    If HELP_ON = True Then
      help.Visible = True
    Else
      help.Visible = False
    End If
    If CALIBRATION_ON = True Then
      Calibration.Visible = True
    Else
      Calibration.Visible = False
    End If
    PanelCal.Visible = False

    Me.Text = VALNOTRA1603TC_MODEL + " " + VALNOTRA1603TC_TITLE
    Dim tooltip1 As New ToolTip()
    Warning.Visible = True
    tooltip1.SetToolTip(cboTypeEdit, " Select Input signal/sensor type ")
    tooltip1.SetToolTip(cboUnitsEdit, " Select units ")
    tooltip1.SetToolTip(txtSignalRangeLow, " Low scale temperature/signal ")
    tooltip1.SetToolTip(txtSignalRangeHigh, " High scale temperature/signal ")
    tooltip1.SetToolTip(LowRange, "Select or enter low range temperature/process value for 4mA output")
    tooltip1.SetToolTip(HighRange, "Select or enter high range temperature/process value for 20mA output")
    tooltip1.SetToolTip(ErrorSignal, "Select either upscale or downscale error signal on sensor failure")


    ' Read, write and live-reading stay disabled until a Timer1 tick finds a configurator; Timer1
    ' is started here and restarts itself after each check.
    loading = True
    Timerscan.Enabled = False
    Me.Cursor = Cursors.Default
    Timer1.Enabled = True
    ToolStripButtonWrite.Enabled = False
    ToolStripButtonWrite.Visible = True
    ToolStripButtonRead.Enabled = False
    ToolStripButtonRead.Visible = True
    ToolStripSeparator1.Visible = False
    ToolStripSeparator2.Visible = False
    READPROCESS.Enabled = False
    READPROCESS.Visible = False
    Panel3.Visible = False
    Warning.Visible = False

    ' Each assignment can fire its SelectedIndexChanged handler and so run InputSetup; with units
    ' set first, the run triggered by the type sees units 0.
    cboUnitsEdit.SelectedIndex = 0
    cboTypeEdit.SelectedIndex = 0
    loading = False

    ' Overwrites VALNOTRA16x0_CONFIG, so each load of the form starts from defaults rather than
    ' from settings held from an earlier use.
    DefaultToEditor()

  End Sub

#Region "TOP"
  ' ----------------------option settings-------------------------- 


  Public Sub DefaultToEditor()
    ' Resets every field of the shared configuration, including fields the editor does not show,
    ' then displays it. With tc_code 0 and units 0, InputSetup allows -200 to 1370, so the default
    ' range 0 to 100 fits inside the control limits.
    VALNOTRA16x0_CONFIG.tc_code = 0
    VALNOTRA16x0_CONFIG.up_scale = 1
    VALNOTRA16x0_CONFIG.units = 0
    VALNOTRA16x0_CONFIG.model_type = Globals.VALNOTRA1603TC
    VALNOTRA16x0_CONFIG.vout_range = 0
    VALNOTRA16x0_CONFIG.action_A = 1
    VALNOTRA16x0_CONFIG.action_B = 1
    VALNOTRA16x0_CONFIG.spare = 0
    VALNOTRA16x0_CONFIG.low_range = 0
    VALNOTRA16x0_CONFIG.high_range = 100
    VALNOTRA16x0_CONFIG.low_trim = 0
    VALNOTRA16x0_CONFIG.high_trim = 0
    VALNOTRA16x0_CONFIG.setpoint_A = 100
    VALNOTRA16x0_CONFIG.hyst_A = 0.1
    VALNOTRA16x0_CONFIG.setpoint_B = 100
    VALNOTRA16x0_CONFIG.hyst_B = 0.1
    config_to_editor()
  End Sub

  Private Sub ProcessToEditor()
    ' Three decimals are always shown: 12.3456 displays as 12.346 and 0.5 as 0.500.
    ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
    ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
  End Sub

  Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
    ' Disabled while the check runs and re-enabled at the end, so the interval counts from the end
    ' of each check.
    Timer1.Enabled = False
    ' The two cable names are tried in order and the first that answers becomes dserial, the port
    ' every Command_ call in this form uses.
    If IsDeviceConnected("USBCON") = FT_ERRORS.FT_OK Then
      dserial = "USBCON"
      ToolStripButtonWrite.Enabled = True
      ToolStripButtonWrite.Visible = True
      ToolStripButtonRead.Enabled = True
      ToolStripButtonRead.Visible = True
      READPROCESS.Enabled = True
      READPROCESS.Visible = True
      ' A Boolean compared with 0 is True while no configurator had been seen, so the prompt
      ' appears only on the tick where one first shows up.
      If connection = 0 Then
        Warning.Text = "SYNC DEVICE"
        Warning.Visible = True
        connection = True
      End If

      Panel3.Visible = True
      ' Blocks the UI thread for 200 ms on every tick while a configurator is connected.
      System.Threading.Thread.Sleep(200)
      ToolStripSeparator1.Visible = True
      ToolStripSeparator2.Visible = True

    ElseIf IsDeviceConnected("USBCON_KOS") = FT_ERRORS.FT_OK Then
      dserial = "USBCON_KOS"
      ToolStripButtonWrite.Enabled = True
      ToolStripButtonWrite.Visible = True
      ToolStripButtonRead.Enabled = True
      ToolStripButtonRead.Visible = True
      READPROCESS.Enabled = True
      READPROCESS.Visible = True
      If connection = 0 Then
        Warning.Text = "SYNC DEVICE"
        Warning.Visible = True
        connection = True
      End If

      Panel3.Visible = True

      System.Threading.Thread.Sleep(200)
      ToolStripSeparator1.Visible = True
      ToolStripSeparator2.Visible = True

    Else
      ' With nothing found, every device button is disabled, live reading is hidden and the port
      ' is closed on each tick; clearing connection makes the next connection raise the sync
      ' prompt again.
      dserial = "NO_DEVICE"
      ToolStripButtonWrite.Enabled = False
      ToolStripButtonWrite.Visible = True
      ToolStripButtonRead.Enabled = False
      ToolStripButtonRead.Visible = True
      READPROCESS.Enabled = False
      READPROCESS.Visible = False
      Panel3.Visible = False
      ToolStripSeparator1.Visible = False
      ToolStripSeparator2.Visible = False

      connection = False
      Warning.Visible = True
      Warning.Text = "NO CONFIGURATOR"
      Close_Port()

    End If
    Timer1.Enabled = True
  End Sub

  Private Sub ToolStripButtonRead_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRead.Click
    Me.Cursor = Cursors.WaitCursor

    ' Timer1 is stopped so the connection poll cannot change dserial or close the port in the
    ' middle of the read.
    Timer1.Enabled = False
    ' A failed read only shows a message. Whatever the read call stores in VALNOTRA16x0_CONFIG
    ' stays there even when the model check below fails, while the controls keep their old values.
    If Command_READ_VALNOTRA2XX_CONFIG(dserial, VALNOTRA16x0_CONFIG) <> FT_ERRORS.FT_OK Then
      MsgBox("UpLoad did not work, check device is connected")

      Timer1.Enabled = True
      Me.Cursor = Cursors.Default

    Else
      Debug.Print(VALNOTRA16x0_CONFIG.model_type)
      If VALNOTRA16x0_CONFIG.model_type = Globals.VALNOTRA1603TC Then
        ' loading is raised around config_to_editor because that call sets the combo boxes and so
        ' fires their change handlers.
        loading = True
        config_to_editor()
        loading = False
      Else
        MsgBox("Wrong device connected")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
      End If

      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      ' After a read the editor matches the device, so the sync prompt is hidden.
      Warning.Visible = False
    End If

  End Sub

  ''' <summary>
  ''' Copies the editor into VALNOTRA16x0_CONFIG and sends it. editorToconfig returning True skips the
  ''' send; config_to_device returning True means the write failed and the port is closed, and jumps
  ''' to L1 for the message. On success the method returns before the labels.
  ''' </summary>
  Private Sub ToolStripButtonWrite_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWrite.Click

    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor
    ' Any runtime error from here on is routed to L1 and reported like a failed write.
    On Error GoTo L1
    ' Live readings are blanked so no value taken under the replaced configuration stays on
    ' screen.
    clear_process_data()
    If editorToconfig() Then
      GoTo L2

    ElseIf config_to_device() Then
      GoTo L1

    End If
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Warning.Visible = False
    MessageBox.Show("Configuration Successfully Sent To Device")


    Return
' L1 shows the message and falls through into L2; both paths leave Warning visible because the
' device may not hold the editor's settings.
L1:
    MsgBox("error loading data")
L2:
    Me.Cursor = Cursors.Default
    Timer1.Enabled = True
    Warning.Visible = True
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles READPROCESS.Click

    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor

    On Error GoTo L1
    ' Re-reads the configuration first so the editor matches the device whose live values are
    ' shown. The called handler restores Timer1 and the default cursor, so the wait cursor is set
    ' again after it.
    ToolStripButtonRead_Click(1, Nothing)

    Me.Cursor = Cursors.WaitCursor

    ' On a failed read the three fields keep their previous text.
    If Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS) = FT_ERRORS.FT_OK Then
      ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
      ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
      mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
    End If
    Me.Cursor = Cursors.Default
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Return
' A runtime error only restores polling and the cursor, with no message.
L1:
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
  End Sub
#End Region

#Region "lower"
  Private Function read_device_into_TX_CONFIG() As Boolean ' Deals with existing device 
    On Error GoTo L1
    ' Returns False both on success and when the command fails, the latter after a message and
    ' closing the port; True comes only from a runtime error at L1.
    If Command_READ_CONFIG(dserial, TX_CONFIG, 1) <> FT_ERRORS.FT_OK Then
      On Error GoTo L1
      MsgBox("Error reading Config", MsgBoxStyle.Exclamation)
      read_device_into_TX_CONFIG = False
      Close_Port()
      Exit Function
    End If
    Return False
L1:
    MessageBox.Show("Error  reading device")
    Close_Port()
    Return True
  End Function

  ''' <summary>
  ''' Returns True when the write command fails or raises an error, in both cases after a message
  ''' and closing the port; False means the device accepted the configuration. Both write buttons
  ''' treat True as a failed send.
  ''' </summary>
  Private Function config_to_device() As Boolean
    On Error GoTo L1
    If Command_WRITE_VALNOTRA2XX_CONFIG(dserial, VALNOTRA16x0_CONFIG) <> FT_ERRORS.FT_OK Then
      On Error GoTo L1
      MsgBox("Error writing config", MsgBoxStyle.Exclamation)
      config_to_device = True
      Close_Port()
      Exit Function
    End If
    Return False
L1:
    MsgBox("Error writing config", MsgBoxStyle.Exclamation)
    config_to_device = True
    Close_Port()
    Exit Function
  End Function
  ''' <summary>
  ''' Pushes VALNOTRA16x0_CONFIG into the controls. Returns True only when a runtime error is raised,
  ''' after showing a message and closing the port; the normal path returns False.
  ''' </summary>
  Private Function config_to_editor() As Boolean

    On Error GoTo L1
    'do most of the fields

    cboTypeEdit.SelectedIndex = VALNOTRA16x0_CONFIG.tc_code
    ' Setting the units index, like the type index just before it, fires a SelectedIndexChanged
    ' handler that runs InputSetup; a units value above 1 is forced back to 0 there.
    cboUnitsEdit.SelectedIndex = VALNOTRA16x0_CONFIG.units
    ' Called explicitly because no change event fires when an index already held its value, and
    ' the limits must be current before the stored range is written below.
    InputSetup()
    ' The value must lie within the limits InputSetup just set; a stored range outside them raises
    ' an error and ends at L1. Both ranges are formatted to two decimal places.
    LowRange.Value = Format(VALNOTRA16x0_CONFIG.low_range, "###0.00")
    HighRange.Value = Format(VALNOTRA16x0_CONFIG.high_range, "###0.00")

    ' An up_scale outside the ErrorSignal items raises an error and ends at L1.
    ErrorSignal.SelectedIndex = VALNOTRA16x0_CONFIG.up_scale

    Warning.Visible = True

    Exit Function


L1:
    MessageBox.Show("Error  reading config")
    Close_Port()
    Return True


  End Function
  ''' <summary>
  ''' Copies only type, units, both range ends and burnout from the controls, and sets spare and
  ''' model_type. Output range, trip actions, trims, setpoints and deadbands keep whatever
  ''' VALNOTRA16x0_CONFIG held from the last read, load or default. Always returns False.
  ''' </summary>
  Public Function editorToconfig() As Boolean

    editorToconfig = False
    VALNOTRA16x0_CONFIG.tc_code = cboTypeEdit.SelectedIndex
    VALNOTRA16x0_CONFIG.units = cboUnitsEdit.SelectedIndex

    ' Both values come from the range controls, which InputSetup bounds, so the stored range lies
    ' inside the selected type's span.
    VALNOTRA16x0_CONFIG.high_range = HighRange.Value
    VALNOTRA16x0_CONFIG.low_range = LowRange.Value
    VALNOTRA16x0_CONFIG.up_scale = ErrorSignal.SelectedIndex
    VALNOTRA16x0_CONFIG.spare = 0 'spare
    VALNOTRA16x0_CONFIG.model_type = 26 'model type VALNOTRA16xx_TC_Transmitter


  End Function


#End Region

#Region "File and working save and load"
  Private Sub ToolStripButton1WorkingLoad_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor
    ' The quick file is named after VALNOTRA1603TC_MODEL. config_to_editor runs even when the file
    ' is missing, and then simply redisplays the current configuration.
    get_VALNOTRA1603TC_xml(True, VALNOTRA1603TC_MODEL)
    config_to_editor()
    Me.Cursor = Cursors.Default
    Warning.Visible = True
    Timer1.Enabled = True
  End Sub

  ''' <summary>
  ''' Each tick reads only the process values, not the configuration; Timer1 is paused meanwhile so
  ''' the connection poll does not run between the read and the display.
  ''' </summary>
  Private Sub Timerscan_Tick(sender As System.Object, e As System.EventArgs) Handles Timerscan.Tick ' when reading live signal
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor

    On Error GoTo L1
    ' A failed read is ignored and the last values stay on screen; only a runtime error takes the
    ' L1 path, and that path leaves Timerscan running.
    If Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS) <> FT_ERRORS.FT_OK Then
    Else


      ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
      ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
      mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
    End If
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default

    Return
L1:
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default

  End Sub

  Private Sub ToolStripButtonScan_Click(sender As System.Object, e As System.EventArgs)
    start_scan()
  End Sub
  ''' <summary>
  ''' Reads the configuration, takes one reading, then starts Timerscan for continuous updates; a
  ''' runtime error anywhere stops the scan instead.
  ''' </summary>
  Private Sub start_scan()

    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor
    On Error GoTo L1
    ToolStripButtonRead_Click(1, Nothing)
    If Command_READ_PROCESS(dserial, VALNOTRA1700_PROCESS) <> FT_ERRORS.FT_OK Then
    Else


      ElectricalSiganl.Text = Format(VALNOTRA1700_PROCESS.elec_value, "###0.000")
      ProcessData.Text = Format(VALNOTRA1700_PROCESS.process_variable, "###0.000")
      mAOUT.Text = Format(VALNOTRA1700_PROCESS.ma_out, "###0.000")
    End If
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Timerscan.Enabled = True

    Return
L1:
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default

    Timerscan.Enabled = False
  End Sub

  Private Sub txtOut1ProcessHigh_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    ' Setting e.Handled to True discards the key, so TrapKey's result decides which characters
    ' reach the box.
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

#End Region

  Private Sub ToolStripButtonFileSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFileSave.Click

    Me.Cursor = Cursors.WaitCursor
    ' Moving focus off the range controls lets a value still being typed be taken into their Value
    ' before editorToconfig reads it.
    cboTypeEdit.Focus()
    editorToconfig()

    ' With quick set to False the user picks the path; the model name is written as MODEL/TYPE,
    ' which the loader compares before accepting the file.
    Save_VALNOTRA1603TC_Xml(False, VALNOTRA1603TC_MODEL)
    Me.Cursor = Cursors.Default
    Warning.Visible = True
  End Sub

  Private Sub ToolStripButtonFileLoad_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor
    ' Same as the working load but through the open dialog; a cancelled dialog still redisplays
    ' the current configuration.
    get_VALNOTRA1603TC_xml(False, VALNOTRA1603TC_MODEL)
    config_to_editor()
    Me.Cursor = Cursors.Default
    Warning.Visible = True
    Timer1.Enabled = True
  End Sub

  Private Sub ToolStripButton1WorkingSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
    ' Red marks that quick memory now holds data; the Working Load hover handlers only swap black
    ' and blue, so the red survives hovering.
    ToolStripButton1WorkingLoad.ForeColor = Color.Red
    Me.Cursor = Cursors.WaitCursor
    cboTypeEdit.Focus()
    editorToconfig()

    Save_VALNOTRA1603TC_Xml(True, VALNOTRA1603TC_MODEL)
    Me.Cursor = Cursors.Default
    Warning.Visible = True
  End Sub
  Private Sub clear_process_data()
    ElectricalSiganl.Text = ""
    ProcessData.Text = ""
    mAOUT.Text = ""
  End Sub
  Private Sub ToolStripButtonHelp_Click(sender As System.Object, e As System.EventArgs) Handles help.Click
    MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
  End Sub
#Region "input setup"
  ''' <summary>
  ''' Derives the input span from type and units, shows it with its unit label, and applies it as
  ''' bounds and value of both range controls. Fahrenheit limits are the Celsius ones converted,
  ''' e.g. 1370 × 9/5 + 32 = 2498. Any type index not matched, 7 and above or -1 with nothing
  ''' selected, takes the mV span -20 to 75 with the units box hidden.
  ''' </summary>
  Private Sub InputSetup()

    ' Only indexes 0 and 1 are handled; anything higher falls back to 0. That assignment re-enters
    ' InputSetup through the units change handler, which finishes before this call continues with
    ' units 0.
    If cboUnitsEdit.SelectedIndex > 1 Then
      cboUnitsEdit.SelectedIndex = 0
    End If

    If cboTypeEdit.SelectedIndex = 0 Then
      cboUnitsEdit.Visible = True
      If cboUnitsEdit.SelectedIndex = 0 Then
        min_process = -200
        max_process = 1370
        my_units = "°C"
      Else
        min_process = -328
        max_process = 2498
        my_units = "°F"
      End If
    ElseIf cboTypeEdit.SelectedIndex = 1 Then
      cboUnitsEdit.Visible = True
      If cboUnitsEdit.SelectedIndex = 0 Then
        min_process = -100
        max_process = 1200
        my_units = "°C"
      Else
        min_process = -148
        max_process = 2192
        my_units = "°F"
      End If
    ElseIf cboTypeEdit.SelectedIndex = 2 Then
      cboUnitsEdit.Visible = True
      If cboUnitsEdit.SelectedIndex = 0 Then
        min_process = -100
        max_process = 1000
        my_units = "°C"
      Else
        min_process = -148
        max_process = 1832
        my_units = "°F"
      End If
    ElseIf cboTypeEdit.SelectedIndex = 3 Then
      cboUnitsEdit.Visible = True
      If cboUnitsEdit.SelectedIndex = 0 Then
        min_process = -180
        max_process = 1300
        my_units = "°C"
      Else
        min_process = -292
        max_process = 2372
        my_units = "°F"
      End If
    ElseIf cboTypeEdit.SelectedIndex = 4 Then
      cboUnitsEdit.Visible = True
      If cboUnitsEdit.SelectedIndex = 0 Then
        min_process = -200
        max_process = 400
        my_units = "°C"
      Else
        min_process = -328
        max_process = 752
        my_units = "°F"
      End If
    ElseIf cboTypeEdit.SelectedIndex = 5 Or cboTypeEdit.SelectedIndex = 6 Then
      cboUnitsEdit.Visible = True
      If cboUnitsEdit.SelectedIndex = 0 Then
        min_process = -10
        max_process = 1760
        my_units = "°C"
      Else
        min_process = 14
        max_process = 3200
        my_units = "°F"
      End If
    Else
      cboUnitsEdit.Visible = False
      min_process = -20
      max_process = 75
      my_units = "mV"
    End If

    txtSignalRangeLow.Text = min_process
    txtSignalRangeHigh.Text = max_process

    lblUnits1.Text = my_units
    lblUnits2.Text = my_units

    ' Bounds are set and both values moved to the span ends, so any range entered before a type or
    ' units change is replaced; changing Value raises ValueChanged, which shows Warning.
    LowRange.Minimum = min_process
    LowRange.Maximum = max_process
    HighRange.Minimum = min_process
    HighRange.Maximum = max_process
    LowRange.Value = min_process
    HighRange.Value = max_process
    Warning.Visible = True
  End Sub

  Private Sub cboTypeEdit_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboTypeEdit.SelectedIndexChanged
    InputSetup()
  End Sub

  Private Sub cboUnitsEdit_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboUnitsEdit.SelectedIndexChanged
    InputSetup()
  End Sub

#End Region

#Region "Save file  "

  ''' <summary>
  ''' Writes VALNOTRA16x0_CONFIG as XML. Quick mode uses one fixed file per model name under the common
  ''' application data folder and overwrites it each time; otherwise the user picks a path, which
  ''' becomes the next dialog default. Cancelling the dialog writes nothing.
  ''' </summary>
  Sub Save_VALNOTRA1603TC_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
    Dim special_folder As New specialfolder
    Dim mydoc As Xml.XmlDocument
    Dim currentTime As DateTime = System.DateTime.Now
    Dim file_path As String
    Dim writer As System.Xml.XmlTextWriter = Nothing
    file_path = Nothing

    mydoc = New Xml.XmlDocument
    If quick = True Then

      file_path = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & _
        "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"

    Else
      Welcome.SaveFileDialog.Title = "Save File"
      Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
      Welcome.SaveFileDialog.FileName = Globals.config_apppath
      Welcome.SaveFileDialog.FilterIndex = 2
      Welcome.SaveFileDialog.RestoreDirectory = True

      If Welcome.SaveFileDialog.ShowDialog() = DialogResult.OK Then
        file_path = Welcome.SaveFileDialog.FileName
        Globals.config_apppath = Welcome.SaveFileDialog.FileName
      Else
        MessageBox.Show("File save abandoned")
        Exit Sub
      End If
    End If

    ' Creates the file or overwrites one already at file_path.
    writer = New System.Xml.XmlTextWriter(file_path, System.Text.Encoding.UTF8)
    writer.WriteStartDocument(True)
    writer.Formatting = Xml.Formatting.Indented
    writer.Indentation = 2
    ' get_VALNOTRA1603TC_xml reads this file through DataSet.ReadXml and picks tables by position: DATE
    ' 0, FILE 1, MODEL 2 and CONFIG 3. Keep the top-level elements in this order.
    writer.WriteStartElement("DataSet")
    writer.WriteStartElement("DATE")
    writer.WriteStartElement("FILE_CREATED")
    ' The creation time is written as text and never read back; the loader uses the DATE table
    ' only to count rows.
    writer.WriteString(currentTime)
    writer.WriteEndElement()
    writer.WriteEndElement()
    writer.WriteStartElement("FILE")
    writer.WriteStartElement("NAME")
    writer.WriteString(file_path)
    writer.WriteEndElement()
    writer.WriteEndElement()
    writer.WriteStartElement("MODEL")
    writer.WriteStartElement("TYPE")
    writer.WriteString(filename_quick)
    writer.WriteEndElement()
    writer.WriteEndElement()
    writer.WriteStartElement("CONFIG")
    writer.WriteStartElement("RANGE")
    writer.WriteValue(VALNOTRA16x0_CONFIG.tc_code)
    writer.WriteEndElement()
    writer.WriteStartElement("ERROR")
    writer.WriteValue(VALNOTRA16x0_CONFIG.up_scale)
    writer.WriteEndElement()
    writer.WriteStartElement("UNITS")
    ' UNITS and the two trip actions go through WriteString, so they are written as the text form
    ' of their values.
    writer.WriteString(VALNOTRA16x0_CONFIG.units)
    writer.WriteEndElement()
    ' This inner MODEL holds the numeric model_type; the top-level MODEL element holds the model
    ' name under TYPE.
    writer.WriteStartElement("MODEL")
    writer.WriteValue(VALNOTRA16x0_CONFIG.model_type)
    writer.WriteEndElement()
    writer.WriteStartElement("OUTPUT_RANGE")
    writer.WriteValue(VALNOTRA16x0_CONFIG.vout_range)
    writer.WriteEndElement()
    writer.WriteStartElement("TRIP_A_ACTION")
    writer.WriteString(VALNOTRA16x0_CONFIG.action_A)
    writer.WriteEndElement()
    writer.WriteStartElement("TRIP_B_ACTION")
    writer.WriteString(VALNOTRA16x0_CONFIG.action_B)
    writer.WriteEndElement()
    writer.WriteStartElement("SPARE")
    writer.WriteValue(VALNOTRA16x0_CONFIG.spare)
    writer.WriteEndElement()
    writer.WriteStartElement("LOW_RANGE")
    ' WriteValue writes decimals in XML's culture-neutral form, e.g. 12.5 even where the local
    ' separator is a comma, which is why the loader converts with InvariantCulture.
    writer.WriteValue(VALNOTRA16x0_CONFIG.low_range)
    writer.WriteEndElement()
    writer.WriteStartElement("HIGH_RANGE")
    writer.WriteValue(VALNOTRA16x0_CONFIG.high_range)
    writer.WriteEndElement()
    writer.WriteStartElement("LOW_TRIM")
    writer.WriteValue(VALNOTRA16x0_CONFIG.low_trim)
    writer.WriteEndElement()
    writer.WriteStartElement("HIGH_TRIM")
    writer.WriteValue(VALNOTRA16x0_CONFIG.high_trim)
    writer.WriteEndElement()
    writer.WriteStartElement("TRIP_A_SETPOINT")
    writer.WriteValue(VALNOTRA16x0_CONFIG.setpoint_A)
    writer.WriteEndElement()
    writer.WriteStartElement("TRIP_A_DEADBAND")
    writer.WriteValue(VALNOTRA16x0_CONFIG.hyst_A)
    writer.WriteEndElement()
    writer.WriteStartElement("TRIP_B_SETPOINT")
    writer.WriteValue(VALNOTRA16x0_CONFIG.setpoint_B)
    writer.WriteEndElement()
    writer.WriteStartElement("TRIP_B_DEADBAND")
    writer.WriteValue(VALNOTRA16x0_CONFIG.hyst_B)
    writer.WriteEndElement()
    writer.WriteEndElement()
    writer.WriteEndElement()
    writer.WriteEndDocument()
    writer.Close()

  End Sub

  ''' <summary>
  ''' Fills VALNOTRA16x0_CONFIG from a saved file; the caller then pushes it to the editor. A missing
  ''' quick file or a cancelled dialog returns with VALNOTRA16x0_CONFIG unchanged.
  ''' </summary>
  Public Sub get_VALNOTRA1603TC_xml(ByVal quick As Boolean, ByVal filename_quick As String)

    Dim special_folder As New specialfolder
    Dim saved_data As New DataSet
    Dim rowIndex As Integer
    Dim file_path As String
    file_path = ""

    If quick = True Then
      file_path = special_folder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & _
       "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
      If IO.File.Exists(file_path) = True Then

      Else
        MessageBox.Show("Memory is empty.")
        Exit Sub
      End If

    Else
      Welcome.LoadFileDialog.Title = "Open Existing File"
      Welcome.LoadFileDialog.FileName = Globals.config_apppath
      Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
      Welcome.LoadFileDialog.FilterIndex = 2
      Welcome.LoadFileDialog.RestoreDirectory = True

      If Welcome.LoadFileDialog.ShowDialog() = DialogResult.OK Then
        file_path = Welcome.LoadFileDialog.FileName
        Globals.config_apppath = Welcome.LoadFileDialog.FileName
      Else
        Exit Sub
      End If
    End If

    Dim settings As New Xml.XmlReaderSettings()
    ' DTDs are refused and no external resource is resolved while the file is parsed.
    settings.DtdProcessing = Xml.DtdProcessing.Prohibit
    settings.XmlResolver = Nothing
    Using reader As Xml.XmlReader = Xml.XmlReader.Create(file_path, settings)
      saved_data.ReadXml(reader)
    End Using
    ' At least four tables are needed because CONFIG is read from index 3.
    If saved_data.Tables.Count > 3 Then
      ' Row n of the DATE table is paired with row n of the MODEL and CONFIG tables; a file from
      ' Save_VALNOTRA1603TC_Xml has one of each.
      For rowIndex = 0 To saved_data.Tables(0).Rows.Count - 1
        ' A file saved for another model is refused and VALNOTRA16x0_CONFIG is left as it was.
        If saved_data.Tables(2).Rows(rowIndex)("TYPE") = filename_quick Then
          ' Integer fields are assigned straight from the row values, which VB converts from their
          ' text; decimal fields below use InvariantCulture to match what WriteValue wrote.
          VALNOTRA16x0_CONFIG.tc_code = saved_data.Tables(3).Rows(rowIndex)("RANGE")
          VALNOTRA16x0_CONFIG.up_scale = saved_data.Tables(3).Rows(rowIndex)("ERROR")
          VALNOTRA16x0_CONFIG.units = saved_data.Tables(3).Rows(rowIndex)("UNITS")
          VALNOTRA16x0_CONFIG.model_type = saved_data.Tables(3).Rows(rowIndex)("MODEL")
          VALNOTRA16x0_CONFIG.vout_range = saved_data.Tables(3).Rows(rowIndex)("OUTPUT_RANGE")
          VALNOTRA16x0_CONFIG.action_A = saved_data.Tables(3).Rows(rowIndex)("TRIP_A_ACTION")
          VALNOTRA16x0_CONFIG.action_B = saved_data.Tables(3).Rows(rowIndex)("TRIP_B_ACTION")
          VALNOTRA16x0_CONFIG.spare = saved_data.Tables(3).Rows(rowIndex)("SPARE")
          VALNOTRA16x0_CONFIG.low_range = Convert.ToDecimal(saved_data.Tables(3).Rows(rowIndex)("LOW_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
          VALNOTRA16x0_CONFIG.high_range = Convert.ToDecimal(saved_data.Tables(3).Rows(rowIndex)("HIGH_RANGE"), System.Globalization.CultureInfo.InvariantCulture)
          VALNOTRA16x0_CONFIG.low_trim = Convert.ToDecimal(saved_data.Tables(3).Rows(rowIndex)("LOW_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
          VALNOTRA16x0_CONFIG.high_trim = Convert.ToDecimal(saved_data.Tables(3).Rows(rowIndex)("HIGH_TRIM"), System.Globalization.CultureInfo.InvariantCulture)
          VALNOTRA16x0_CONFIG.setpoint_A = Convert.ToDecimal(saved_data.Tables(3).Rows(rowIndex)("TRIP_A_SETPOINT"), System.Globalization.CultureInfo.InvariantCulture)
          VALNOTRA16x0_CONFIG.hyst_A = Convert.ToDecimal(saved_data.Tables(3).Rows(rowIndex)("TRIP_A_DEADBAND"), System.Globalization.CultureInfo.InvariantCulture)
          VALNOTRA16x0_CONFIG.setpoint_B = Convert.ToDecimal(saved_data.Tables(3).Rows(rowIndex)("TRIP_B_SETPOINT"), System.Globalization.CultureInfo.InvariantCulture)
          VALNOTRA16x0_CONFIG.hyst_B = Convert.ToDecimal(saved_data.Tables(3).Rows(rowIndex)("TRIP_B_DEADBAND"), System.Globalization.CultureInfo.InvariantCulture)
        Else
          MessageBox.Show("Incorrect  file for this model")
        End If
      Next

    Else
      MessageBox.Show("Incorrect  file for this model")
    End If
  End Sub

#End Region

  ''' <summary>
  ''' Any change to a range or burnout choice flags the editor as differing from the device; these
  ''' handlers also fire when code sets the controls.
  ''' </summary>
  Private Sub LowRange_ValueChanged(sender As System.Object, e As System.EventArgs) Handles LowRange.ValueChanged
    Warning.Visible = True
  End Sub

  Private Sub HighRange_ValueChanged(sender As System.Object, e As System.EventArgs) Handles HighRange.ValueChanged
    Warning.Visible = True
  End Sub

  Private Sub ErrorSignal_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ErrorSignal.SelectedIndexChanged
    Warning.Visible = True
  End Sub

  ''' <summary>
  ''' Every repaint of Panel2 also shows Warning.
  ''' </summary>
  Private Sub Panel2_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
    Warning.Visible = True
  End Sub

  Private Sub ToolStripButton1_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click

    ' Goes through Close, so FormClosing turns it into a hide and returns to the calling form.
    Me.Close()
  End Sub

  Private Sub Calibration_Click(sender As System.Object, e As System.EventArgs) Handles Calibration.Click
    PanelCal.Visible = True
  End Sub

  Private Sub ExitCal_Click(sender As Object, e As EventArgs) Handles ExitCal.Click
    PanelCal.Visible = False
  End Sub

  ''' <summary>
  ''' Asks the device for its 20 mA preset, then shows ButtonCal_20mA so the measured current can be
  ''' entered in txtCalSample; the button is shown even after a failed command.
  ''' </summary>
  Private Sub ButtonPreset_20mA_Click(sender As Object, e As EventArgs) Handles ButtonPreset_20mA.Click
    On Error GoTo L1
    txtCalSample.Text = ""
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor

    If Command_PRESET_20mA_COUNT(dserial) <> FT_ERRORS.FT_OK Then
      MsgBox("Cal 20 mA  did not work due to communication error")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
    End If
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default

    ButtonCal_20mA.Visible = True
    Return
L1:
    MsgBox("Cal 20 mA  did not work ")
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    ' Resume Next returns to the statement after the one that raised the error, with L1 still set
    ' as the handler.
    Resume Next
  End Sub

  Private Sub ButtonPreset_4_0mA_Click(sender As Object, e As EventArgs) Handles ButtonPreset_4mA.Click
    On Error GoTo L1
    txtCalSample.Text = ""
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor
    If Command_PRESET_4mA_COUNT(dserial) <> FT_ERRORS.FT_OK Then
      MsgBox("Cal 4mA  did not work due to communication error")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
    End If
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default

    ButtonCal_4mA.Visible = True
    Return
L1:
    MsgBox("Cal 4mA  did not work ")
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Resume Next
  End Sub

  ''' <summary>
  ''' Second step of 4 mA calibration, after the preset button has shown this one.
  ''' </summary>
  Private Sub ButtonCal_4mA_Click(sender As Object, e As EventArgs) Handles ButtonCal_4mA.Click
    Dim ucal As New UNIVERSAL_CALIBRATION
    On Error GoTo L1
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor
    ' The entered text is compared as a number: 3.8 to 4.2 mA is accepted, so 4.05 passes and 4.3
    ' is refused before anything is sent.
    If txtCalSample.Text < 3.8 Or txtCalSample.Text > 4.2 Then

      MsgBox("Cal 4.0 mA out of range please check ")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Exit Sub
    End If

    ' The whole calibration record is read first so that writing it back changes only lo_ma.
    If Command_READ_UNIVERSAL_CAL(dserial, ucal) <> FT_ERRORS.FT_OK Then
      MsgBox("Cal did not work ")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Exit Sub
    End If
    ucal.lo_ma = txtCalSample.Text


    If Command_SET_CAL(dserial, ucal) <> FT_ERRORS.FT_OK Then
      MsgBox("Cal did not work ")

    End If

    ' Retransmission is re-enabled whether or not the calibration write succeeded, and both cal
    ' buttons are hidden until a preset is run again.
    If Command_ENABLE_RETRAN(dserial) <> FT_ERRORS.FT_OK Then
      MsgBox("Enable re-tran  did not work due to communication error")
    End If
    ButtonCal_4mA.Visible = False
    ButtonCal_20mA.Visible = False
    txtCalSample.Text = ""
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default

    Return
L1:
    MsgBox("Exit Cal ")
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Resume Next
  End Sub

  Private Sub ButtonCal_20mA_Click(sender As Object, e As EventArgs) Handles ButtonCal_20mA.Click
    Dim ucal As New UNIVERSAL_CALIBRATION
    On Error GoTo L1
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor
    ' Accepts 18.1 to 21.1 mA; for example 20.03 passes and 17.9 is refused.
    If txtCalSample.Text < 18.1 Or txtCalSample.Text > 21.1 Then

      MsgBox("Cal 20.0 mA out of range please check ")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Exit Sub
    End If

    If Command_READ_UNIVERSAL_CAL(dserial, ucal) <> FT_ERRORS.FT_OK Then
      MsgBox("Cal did not work ")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Exit Sub
    End If
    ucal.hi_mA = txtCalSample.Text


    If Command_SET_CAL(dserial, ucal) <> FT_ERRORS.FT_OK Then
      MsgBox("Cal did not work ")

    End If

    If Command_ENABLE_RETRAN(dserial) <> FT_ERRORS.FT_OK Then
      MsgBox("Enable re-tran  did not work due to communication error")
    End If
    ButtonCal_4mA.Visible = False
    ButtonCal_20mA.Visible = False
    txtCalSample.Text = ""
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default

    Return
L1:
    MsgBox("Exit Cal ")
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Resume Next
  End Sub

  Private Sub cmdReadCal_Click(sender As Object, e As EventArgs) Handles cmdReadCal.Click
    Dim ucal As New UNIVERSAL_CALIBRATION
    On Error GoTo L1
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor

    If Command_READ_UNIVERSAL_CAL(dserial, ucal) <> FT_ERRORS.FT_OK Then
      MsgBox("Error reading calibration")

    Else
      ' mV points show one decimal and mA points three, e.g. 4.0021 displays as 4.002.
      txtCal0mV.Text = Format(ucal.lo_mv, "###0.0")
      txtCal50mV.Text = Format(ucal.hi_mv, "###0.0")
      TxtCalOut4mA.Text = Format(ucal.lo_ma, "###0.000")
      TxtCalOut20mA.Text = Format(ucal.hi_mA, "##0.000")

    End If
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Return
L1:
    MsgBox("Error reading calibration")
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Resume Next
  End Sub

  ''' <summary>
  ''' Loads the defaults into editor and shared configuration, then sends them exactly as the write
  ''' button does.
  ''' </summary>
  Private Sub ButtonFactoryReset_Click(sender As Object, e As EventArgs) Handles ButtonFactoryReset.Click
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor

    DefaultToEditor()
    Me.Cursor = Cursors.WaitCursor
    On Error GoTo L1
    clear_process_data()
    If editorToconfig() Then
      GoTo L2

    ElseIf config_to_device() Then
      GoTo L1

    End If
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    ' Success blanks the Warning text without hiding the label; failure below sets it to "UPDATE
    ' DEVICE".
    Warning.Text = ""

    Return
L1:
    MsgBox("error loading data")
L2:
    Me.Cursor = Cursors.Default
    Timer1.Enabled = True
    Warning.Visible = True
    Me.Cursor = Cursors.Default
    Warning.Text = "UPDATE DEVICE"
  End Sub

  Private Sub ButtonCal0mV_Click(sender As Object, e As EventArgs) Handles ButtonCal0mV.Click

#Region "Enable 1603TC"
    Dim caldata As New CONFIG_DATA
    On Error GoTo L1
    On Error GoTo L1
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor

    ' Loads a temporary configuration, with type index 7 (the mV branch in InputSetup) over 0 to
    ' 50, before self-calibration; fields not set keep their new-instance values and the editor's
    ' configuration is not used.
    caldata.tc_code = 7
    caldata.up_scale = 1
    caldata.units = 0
    caldata.spare = 0
    caldata.low_range = 0
    caldata.high_range = 50
    caldata.low_trim = 0
    caldata.high_trim = 0
    caldata.model_type = 26

    If Command_WRITE_VALNOTRA2XX_CONFIG(dserial, caldata) <> FT_ERRORS.FT_OK Then
      MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)

      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Exit Sub
    End If
#End Region

    ' Sleep(10000) holds the UI thread before the self-calibration command is sent.
    Sleep(10000)
    If Command_SELF_CAL_VALNOTRA2XX_0mv(dserial) <> FT_ERRORS.FT_OK Then
      MsgBox("0mV Cal did not work due to communication error")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Exit Sub
    End If
    ' Refreshes through the live-reading handler, which also re-reads the configuration, so the
    ' editor then shows whatever the device reports after calibration.
    ToolStripButton1_Click(1, Nothing)
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default

    Return
L1:
    MsgBox("0mV  Cal did not work")
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Resume Next
  End Sub

  ''' <summary>
  ''' Same sequence as the 0 mV button, ending with the 50 mV self-calibration command.
  ''' </summary>
  Private Sub ButtonCal50mV_Click(sender As Object, e As EventArgs) Handles ButtonCal50mV.Click
#Region "enable 1603TC"
    Dim caldata As New CONFIG_DATA
    On Error GoTo L1
    On Error GoTo L1
    Timer1.Enabled = False

    Me.Cursor = Cursors.WaitCursor

    caldata.tc_code = 7
    caldata.up_scale = 1
    caldata.units = 0
    caldata.spare = 0
    caldata.low_range = 0
    caldata.high_range = 50
    caldata.low_trim = 0
    caldata.high_trim = 0
    caldata.model_type = 26
    If Command_WRITE_VALNOTRA2XX_CONFIG(dserial, caldata) <> FT_ERRORS.FT_OK Then
      MsgBox("device did not load correctly to mV input, check device is connected", MsgBoxStyle.Exclamation)

      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Exit Sub
    End If
#End Region
    Sleep(10000)
    If Command_SELF_CAL_VALNOTRA2XX_50mv(dserial) <> FT_ERRORS.FT_OK Then
      MsgBox("50mV Cal did not work due to communication error")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Exit Sub
    End If
    ToolStripButton1_Click(1, Nothing)
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default

    Return
L1:
    MsgBox("50mV  Cal did not work")
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Resume Next
  End Sub

  Private Sub cmd20mACorrect_Click(sender As Object, e As EventArgs) Handles cmd20mACorrect.Click
    Dim ucal As New UNIVERSAL_CALIBRATION
    On Error GoTo L1
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor

    If Command_READ_UNIVERSAL_CAL(dserial, ucal) <> FT_ERRORS.FT_OK Then
      MsgBox("correction  did not work ")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Exit Sub
    End If
    ' Correction is taken in thousandths and subtracted: hi_mA 20.000 with Correction 25 becomes
    ' 19.975.
    ucal.hi_mA = ucal.hi_mA + (-1 * Correction.Value / 1000)

    If Command_SET_CAL(dserial, ucal) <> FT_ERRORS.FT_OK Then
      MsgBox("Correction did not work ")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
    End If
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Return
L1:
    MsgBox("Exit Cal ")
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Resume Next
  End Sub

  Private Sub cmd4mACorrect_Click(sender As Object, e As EventArgs) Handles cmd4mACorrect.Click
    Dim ucal As New UNIVERSAL_CALIBRATION
    On Error GoTo L1
    Timer1.Enabled = False
    Me.Cursor = Cursors.WaitCursor

    If Command_READ_UNIVERSAL_CAL(dserial, ucal) <> FT_ERRORS.FT_OK Then
      MsgBox("correction  did not work ")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
      Exit Sub
    End If
    ' Same correction applied to lo_ma: 4.000 with Correction -10 becomes 4.010.
    ucal.lo_ma = ucal.lo_ma + (-1 * Correction.Value / 1000)

    If Command_SET_CAL(dserial, ucal) <> FT_ERRORS.FT_OK Then
      MsgBox("Correction did not work ")
      Timer1.Enabled = True
      Me.Cursor = Cursors.Default
    End If
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default

    Return
L1:
    MsgBox("Exit Cal ")
    Timer1.Enabled = True
    Me.Cursor = Cursors.Default
    Resume Next
  End Sub

  Private Sub ToolStripButton1_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton1.MouseEnter
    ToolStripButton1.Image = My.Resources.power26_red
  End Sub

  Private Sub ToolStripButton1_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton1.MouseLeave
    ToolStripButton1.Image = My.Resources.power26
  End Sub

  ''' <summary>
  ''' While the pointer is over the write button, each 200 ms tick swaps between two images; leaving
  ''' stops the timer and restores the plain image.
  ''' </summary>
  Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
    If writeicon Then
      ToolStripButtonWrite.Image = My.Resources.download61_blue
    Else
      ToolStripButtonWrite.Image = My.Resources.download61_blue_no_arrow
    End If
    writeicon = Not writeicon

  End Sub

  Private Sub ToolStripButtonWrite_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonWrite.MouseEnter
    Timer2.Enabled = True
    Timer2.Interval = 200
  End Sub

  Private Sub ToolStripButtonWrite_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonWrite.MouseLeave
    Timer2.Enabled = False
    ToolStripButtonWrite.Image = My.Resources.download61
  End Sub

  ''' <summary>
  ''' Same blinking for the read button, driven by Timer3 and readicon.
  ''' </summary>
  Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
    If readicon Then
      ToolStripButtonRead.Image = My.Resources.upload36_blue_no_arrow
    Else
      ToolStripButtonRead.Image = My.Resources.upload36
    End If
    readicon = Not readicon
  End Sub

  Private Sub ToolStripButtonRead_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonRead.MouseEnter
    Timer3.Enabled = True
    Timer3.Interval = 200

  End Sub

  Private Sub ToolStripButtonRead_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonRead.MouseLeave
    Timer3.Enabled = False
    ToolStripButtonRead.Image = My.Resources.upload36
  End Sub

  Private Sub ToolStripButton1WorkingSave_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingSave.MouseEnter
    ToolStripButton1WorkingSave.ForeColor = Color.Blue
  End Sub

  Private Sub ToolStripButton1WorkingSave_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingSave.MouseLeave
    ToolStripButton1WorkingSave.ForeColor = Color.Black
  End Sub

  Private Sub ToolStripButton1WorkingLoad_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingLoad.MouseEnter
    ' Only black turns blue, so the red set by the working save keeps its colour.
    If ToolStripButton1WorkingLoad.ForeColor = Color.Black Then
      ToolStripButton1WorkingLoad.ForeColor = Color.Blue
    Else
    End If
  End Sub

  Private Sub ToolStripButton1WorkingLoad_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButton1WorkingLoad.MouseLeave
    ' Only blue returns to black, leaving a red label unchanged.
    If ToolStripButton1WorkingLoad.ForeColor = Color.Blue Then
      ToolStripButton1WorkingLoad.ForeColor = Color.Black
    Else
    End If
  End Sub

  Private Sub Help_MouseEnter(sender As Object, e As EventArgs) Handles help.MouseEnter
    help.Image = My.Resources.question3blue
  End Sub

  Private Sub Help_MouseLeave(sender As Object, e As EventArgs) Handles help.MouseLeave
    help.Image = My.Resources.question3
  End Sub


  Private Sub READPROCESS_MouseEnter(sender As Object, e As EventArgs) Handles READPROCESS.MouseEnter
    READPROCESS.Image = My.Resources.teacherreading_red
  End Sub

  Private Sub READPROCESS_MouseLeave(sender As Object, e As EventArgs) Handles READPROCESS.MouseLeave
    READPROCESS.Image = My.Resources.teacherreading
  End Sub

  Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
    If sync Then
      Warning.Image = My.Resources.synchronization5_red
    Else
      Warning.Image = My.Resources.synchronization5_red_90
    End If
    sync = Not sync

  End Sub

  Private Sub Warning_VisibleChanged(sender As Object, e As EventArgs) Handles Warning.VisibleChanged
    ' Any visibility change, showing or hiding, starts Timer5 at 200 ms, which then alternates the
    ' Warning image on each tick.
    Timer5.Interval = 200
    Timer5.Enabled = True

  End Sub

  Private Sub ToolStripButtonFileSave_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButtonFileSave.MouseEnter
    ToolStripButtonFileSave.Image = My.Resources.floppy1_blue
  End Sub

  Private Sub ToolStripButtonFileSave_MouseLeave(sender As Object, e As EventArgs) Handles ToolStripButtonFileSave.MouseLeave
    ToolStripButtonFileSave.Image = My.Resources.floppy1
  End Sub
End Class
