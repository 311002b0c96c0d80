' Handles sensor selection and editing on the device form. The TC and RTD buttons load a starting
' linearisation XML and show the matching type list. Choosing a type loads its file into TX_CONFIG
' through get_input_xml, resets the output settings, bounds the output up-down controls to the
' input range and refreshes the editor. Paired °C and °F controls mirror each other, and the
' shared loading flag stops them bouncing values back and forth. Set_Update and clr_update switch
' between a pending-changes state and one where the live calibration buttons can copy a reading
' into the output limits, while other handlers run the timed monitor, open help PDFs and send an
' output preset over dserial.
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO.Ports
Imports System.IO
Imports System.Management
Imports System.Math

Partial Public Class VALNOTRA1600T
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the thermocouple combo index to a linearisation XML file, loads it into TX_CONFIG,
    ''' resets the output settings, bounds the output controls to the loaded input range and hides
    ''' the combo again. Example: index 2 picks Type_N_C.xml under Master_Lin, index 13 asks the
    ''' user for a file, and any other index, such as -1 after the list is cleared, falls back to
    ''' Type_K_C.xml.
    ''' </summary>
    Private Sub cboTC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTC.SelectedIndexChanged
        Dim myFolder As New specialfolder
        ' loads and XML configuration settings file for a temperature  
        ' first gets the relevant file name
        Dim filename As String
        ' With Resume Next, an error in any later statement, including the file load, is skipped
        ' and the next statement runs, so the handler reaches its end unless it exits early on
        ' purpose.
        On Error Resume Next

        filename = Nothing

        ' loading is the form-wide re-entrancy flag; while it is True every guarded handler
        ' returns at once, so value changes made by code do not set off further handlers.
        If loading = True Then
            Exit Sub
        End If
        loading = True ' prevents multiple triggering 
        Warning.Visible = True

        Me.Cursor = Cursors.WaitCursor
        ' selected type of thermocouple

        If cboTC.SelectedIndex = 0 Then
            ' Each fixed path sits in the common application data folder under Supplier_Name; only
            ' the file name differs between indexes 0 and 12.
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"

        ElseIf cboTC.SelectedIndex = 1 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_J_C.xml"

        ElseIf cboTC.SelectedIndex = 2 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_N_C.xml"

        ElseIf cboTC.SelectedIndex = 3 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_E_C.xml"

        ElseIf cboTC.SelectedIndex = 4 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_T_C.xml"

        ElseIf cboTC.SelectedIndex = 5 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_R_C.xml"

        ElseIf cboTC.SelectedIndex = 6 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_S_C.xml"

        ElseIf cboTC.SelectedIndex = 7 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_L_C.xml"

        ElseIf cboTC.SelectedIndex = 8 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_U_C.xml"

        ElseIf cboTC.SelectedIndex = 9 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_B_C.xml"
        ElseIf cboTC.SelectedIndex = 10 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_C_C.xml"
        ElseIf cboTC.SelectedIndex = 11 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_D_C.xml"
        ElseIf cboTC.SelectedIndex = 12 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_G_C.xml"
        ElseIf cboTC.SelectedIndex = 13 Then
            ' user must select filename and location via dialog
            Welcome.LoadFileDialog.Title = "Open Existing File"
            ' The last list entry opens the shared dialog owned by the Welcome form, starting in
            ' the extended thermocouple folder with Type_K_C.xml proposed.
            Welcome.LoadFileDialog.InitialDirectory = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Thermocouple_Lin"
            Welcome.LoadFileDialog.FileName = "Type_K_C.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"

            Welcome.LoadFileDialog.FilterIndex = 2
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so browsing does not change where later relative paths resolve.
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                filename = Welcome.LoadFileDialog.FileName
            Else
                ' On cancel the cursor and loading are reset before leaving; left True, loading
                ' would make every guarded handler on the form return early from then on.
                MessageBox.Show(" Error loading ")
                Me.Cursor = Cursors.Default
                loading = False

                Exit Sub
            End If

        Else
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"
        End If

        ' The flag is cleared before the file load and the control updates below, so handlers
        ' raised by those updates, such as the °F mirroring, run normally.
        loading = False

        ' stores configuration into tx_config 
        get_input_xml(filename)

        ' store global settings about the input
        Mode = "TC"
        input_units = "mV"
        ' in_min and in_max take input floats 2 and 3 of the file just loaded, the same pair used
        ' below for min_process and max_process.
        in_min = TX_CONFIG.config_input_float(2)
        in_max = TX_CONFIG.config_input_float(3)


        'set the default output range
        TX_CONFIG.config_output_floats(0) = 0
        ' These fixed values replace whatever output settings TX_CONFIG held, so each sensor
        ' change starts from the same output setup.
        TX_CONFIG.config_output_floats(1) = 100
        TX_CONFIG.config_output_floats(2) = 21
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        ' new version cal points
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0
        TX_CONFIG.config_output_int(0) = 0 '  executeOnceConnectionOnIdle
        TX_CONFIG.config_output_int(1) = 0 ' standbyInDCmode
        TX_CONFIG.config_output_int(2) = 1 ' live
        TX_CONFIG.config_output_int(3) = 0 ' delayBeforeStart seconds x 4  , initially zero

        Me.Cursor = Cursors.Default
        cboRTD.Visible = False
        ' get process levels 
        min_process = TX_CONFIG.config_input_float(2) ' user lowest value 
        max_process = TX_CONFIG.config_input_float(3)

        'limit   range of input signal
        UpDownOutLow.Minimum = min_process
        ' Minimum was set just before Maximum; a NumericUpDown raises Maximum to meet a larger new
        ' Minimum and clamps Value into the new range, which raises ValueChanged. Example: a
        ' current Value of 0 with a new range of 50 to 80 becomes 50.
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        ' write into TX editor
        write_TX_config_to_editor()
        Me.Cursor = Cursors.Default
        cboTC.Visible = False
        ' Set_Update shows Warning and hides the live calibration controls until clr_update turns
        ' them back on.
        Set_Update()
    End Sub


    ''' <summary>
    ''' Same flow as the thermocouple handler, for resistance sensors: indexes 0 to 8 pick a fixed
    ''' Master_Lin file, 9 opens the dialog in the resistance folder, and any other index loads
    ''' PT100_3851_C.xml; Mode becomes RTD and input units ohms.
    ''' </summary>
    Private Sub cboRTD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRTD.SelectedIndexChanged

        ' loads and XML configuration settings file for a RTD device 
        Dim filename As String
        Dim myFolder As New specialfolder

        On Error Resume Next
        filename = Nothing
        If loading = True Then
            Exit Sub
        End If
        loading = True ' prevents multiple triggering 

        Warning.Visible = True
        Me.Cursor = Cursors.WaitCursor
        ' selected type of resistance sensor

        If cboRTD.SelectedIndex = 0 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"


        ElseIf cboRTD.SelectedIndex = 1 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT500_3851_C.xml"

        ElseIf cboRTD.SelectedIndex = 2 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT1000_3851_C.xml"

        ElseIf cboRTD.SelectedIndex = 3 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI100_C.xml"

        ElseIf cboRTD.SelectedIndex = 4 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI120_C.xml"

        ElseIf cboRTD.SelectedIndex = 5 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\NI1000_C.xml"

        ElseIf cboRTD.SelectedIndex = 6 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU53_C.xml"

        ElseIf cboRTD.SelectedIndex = 7 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU100_C.xml"

        ElseIf cboRTD.SelectedIndex = 8 Then
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\CU1000_C.xml"

        ElseIf cboRTD.SelectedIndex = 9 Then
            ' user must select filename and location via dialog
            Welcome.LoadFileDialog.Title = "Open Existing File"
            Welcome.LoadFileDialog.InitialDirectory = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Extended_Lin\Resistance_Lin"
            Welcome.LoadFileDialog.FileName = "PT100_3851_C.xml"
            Welcome.LoadFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"


            Welcome.LoadFileDialog.FilterIndex = 2
            Welcome.LoadFileDialog.RestoreDirectory = True

            If Welcome.LoadFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                filename = Welcome.LoadFileDialog.FileName
            Else
                MessageBox.Show(" Error loading ")
                Me.Cursor = Cursors.Default
                loading = False
                Exit Sub
            End If

        Else
            filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"

        End If

        ' allow user to change 
        loading = False

        ' stores configuration into tx_config 
        get_input_xml(filename)
        ' store global settings about the input
        Mode = "RTD"
        input_units = "ohms"
        in_min = TX_CONFIG.config_input_float(2)
        in_max = TX_CONFIG.config_input_float(3)

        ' set the default output range not dealing with thermocouples here at present 
        TX_CONFIG.config_output_floats(0) = 0
        TX_CONFIG.config_output_floats(1) = 100
        TX_CONFIG.config_output_floats(2) = 21
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        ' new version cal points
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0
        TX_CONFIG.config_output_int(0) = 0 '  executeOnceConnectionOnIdle
        TX_CONFIG.config_output_int(1) = 0 ' standbyInDCmode
        TX_CONFIG.config_output_int(2) = 1 ' live
        TX_CONFIG.config_output_int(3) = 0 ' delayBeforeStart seconds x 4  , initially zero



        Me.Cursor = Cursors.Default
        cboRTD.Visible = False
        ' get process levels 
        min_process = TX_CONFIG.config_input_float(2)  ' user lowest value
        max_process = TX_CONFIG.config_input_float(3)


        'limit   range of input signal
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        ' Unlike the thermocouple handler, this one pulls the default output range inside the
        ' process range. Example: with process limits 50 and 80, entry 0 goes from 0 to 50 and
        ' entry 1 from 100 to 80; limits of -200 and 850 leave both unchanged.
        If TX_CONFIG.config_output_floats(0) < min_process Then
            TX_CONFIG.config_output_floats(0) = min_process
        End If
        If TX_CONFIG.config_output_floats(1) > max_process Then
            TX_CONFIG.config_output_floats(1) = max_process
        End If
        ' write into TX editor
        write_TX_config_to_editor()
        Set_Update()
        Me.Cursor = Cursors.Default
        cboRTD.Visible = False

    End Sub

    ''' <summary>
    ''' Loads PT100_3851_C.xml as a starting RTD setup and shows the RTD combo, so that picking a
    ''' type there then runs cboRTD_SelectedIndexChanged.
    ''' </summary>
    Private Sub cmdRTD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRTD.Click
        ' this creates a default device type and selection for initial start up 
        ' in case user doesn't want to browse for existing files
        Dim myFolder As New specialfolder
        Dim filename As String
        filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\PT100_3851_C.xml"


        loading = False
        ' stores configuration into tx_config 
        get_input_xml(filename)

        cboRTD.Visible = True
        Set_Update()
        Me.Cursor = Cursors.Default
        Set_Update()
        ' get process levels 
        min_process = TX_CONFIG.config_input_float(2)  ' user lowest value
        max_process = TX_CONFIG.config_input_float(3)

        'limit   range of input signal
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process
        ' initial setting
        ' store global settings about the input do not do if loading a profile in 
        ' the normal way
        If loading = False Then
            ' Inside this block input byte 3 is cleared, byte 0 is set to 1 and the default
            ' outputs are written, all before write_TX_config_to_editor runs at the end.
            Mode = "RTD"

            '  TC zero   by implication do not use on a RTD  original file
            TX_CONFIG.config_input_byte(3) = 0
            ' make temperature selection invisible
            cboTC.Visible = False

            ' keep temperature sensor
            TX_CONFIG.config_input_byte(0) = 1

            ' set the default output range not dealing with thermocouples here at present 
            in_min = TX_CONFIG.config_input_float(2)
            in_max = TX_CONFIG.config_input_float(3)
            TX_CONFIG.config_output_floats(0) = 0
            TX_CONFIG.config_output_floats(1) = 100
            TX_CONFIG.config_output_floats(2) = 21
            TX_CONFIG.config_output_floats(3) = 0
            TX_CONFIG.config_output_floats(4) = 4
            TX_CONFIG.config_output_floats(5) = 20
            ' new version cal points
            TX_CONFIG.config_output_floats(6) = 0
            TX_CONFIG.config_output_floats(7) = 0
            TX_CONFIG.config_output_int(0) = 0 '  executeOnceConnectionOnIdle
            TX_CONFIG.config_output_int(1) = 0 ' standbyInDCmode
            TX_CONFIG.config_output_int(2) = 1 ' live
            TX_CONFIG.config_output_int(3) = 0 ' delayBeforeStart seconds x 4  , initially zero
        End If

        Warning.Visible = True
        write_TX_config_to_editor()
    End Sub
    ''' <summary>
    ''' Loads Type_K_C.xml as a starting thermocouple setup and shows the TC combo, keeping the RTD
    ''' combo hidden.
    ''' </summary>
    Private Sub cmdTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTC.Click

        ' this creates a default temperature device type and selection for initial start up 
        ' in case user doesn't want to browse for existing files
        Dim myFolder As New specialfolder
        Dim filename As String
        filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Lin\Master_Lin\Type_K_C.xml"


        loading = False
        ' stores configuration into tx_config 
        get_input_xml(filename)

        cboRTD.Visible = False
        cboTC.Visible = True
        ' get process levels 
        min_process = TX_CONFIG.config_input_float(2)  ' user lowest value
        max_process = TX_CONFIG.config_input_float(3)

        'limit   range of input signal
        UpDownOutLow.Minimum = min_process
        UpDownOutLow.Maximum = max_process
        UpDownOutHigh.Minimum = min_process
        UpDownOutHigh.Maximum = max_process

        ' initial setting
        ' store global settings about the input do not do if loading a profile in 
        ' the normal way
        If loading = True Then
            ' When loading is True, the defaults, Mode and input bytes below are all skipped; only
            ' the file load and the control bounds above take effect.
            Exit Sub
        End If
        in_min = TX_CONFIG.config_input_float(2)
        in_max = TX_CONFIG.config_input_float(3)

        ' set the default output range

        TX_CONFIG.config_output_floats(0) = 0
        ' Entry 1 defaults to 1000 here, against 100 in the combo handlers, so the starting TC
        ' output range spans 0 to 1000.
        TX_CONFIG.config_output_floats(1) = 1000
        TX_CONFIG.config_output_floats(2) = 21
        TX_CONFIG.config_output_floats(3) = 0
        TX_CONFIG.config_output_floats(4) = 4
        TX_CONFIG.config_output_floats(5) = 20
        ' new version cal points
        TX_CONFIG.config_output_floats(6) = 0
        TX_CONFIG.config_output_floats(7) = 0
        TX_CONFIG.config_output_int(0) = 0 '  executeOnceConnectionOnIdle
        TX_CONFIG.config_output_int(1) = 0 ' standbyInDCmode
        TX_CONFIG.config_output_int(2) = 1 ' live
        TX_CONFIG.config_output_int(3) = 0 ' delayBeforeStart seconds x 4  , initially zero
        Warning.Visible = True
        ' Mode and input bytes 3 and 0 are written after this editor write, so this call still saw
        ' the values from the loaded file.
        write_TX_config_to_editor()
        ' this device is a temperature device
        Mode = "TC"
        '  defines it as a temperature device  initially selection 2  original file
        TX_CONFIG.config_input_byte(3) = 2
        ' keep temperature sensor
        TX_CONFIG.config_input_byte(0) = 1

    End Sub
    Private Sub DataGridChannel1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Copies the editor contents back into TX_CONFIG when the grid loses focus.
        write_editor_into_TX_config()
    End Sub

    ''' <summary>
    ''' Entering either output control first copies the editor into TX_CONFIG, so edits made there
    ''' are kept before the range is changed.
    ''' </summary>
    Private Sub UpDownOutLow_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutLow.GotFocus

        write_editor_into_TX_config()
    End Sub
    ' synchronise degC and degF values
    Private Sub UpDownOutLow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutLow.ValueChanged
        If (loading = True) Then
            Exit Sub
        End If
        loading = True
        ' Mirrors °C into the °F control. Example: 100 gives 100 × 1.8 + 32 = 212. Setting loading
        ' first stops updownlow_degF_ValueChanged from converting straight back into the °C
        ' control.
        updownlow_degF.Value = (UpDownOutLow.Value * 1.8) + 32
        loading = False
        Warning.Visible = True
    End Sub
    Private Sub UpDownOutHigh_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.GotFocus
        write_editor_into_TX_config()
    End Sub
    Private Sub UpDownOutHigh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownOutHigh.ValueChanged
        If (loading = True) Then
            Exit Sub
        End If
        loading = True
        ' Same mirror for the upper limit. Example: 0 °C gives 32 °F.
        updownhigh_degF.Value = (UpDownOutHigh.Value * 1.8) + 32
        loading = False
        Warning.Visible = True
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
    Private Sub lblInputUnits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
    ''' <summary>
    ''' Takes a live reading and, if it lies strictly between the limits of the upper output
    ''' control, makes it the new upper limit. Example: with limits 0 and 100, a reading of 75 is
    ''' taken, while 100 itself brings up the message.
    ''' </summary>
    Private Sub cmdCal20mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal20mA.Click
        Dim status As FT_ERRORS
        Warning.Visible = True
        ' Timer1 is stopped during the read and restarted on both the normal and the error path,
        ' together with the cursor.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo fail_dac_read
        ' ToolStripButton1_Click is called directly with 1 as the sender; the value used
        ' afterwards is PROCESS_DATA(2) of MY_PROCESS_DATA.
        ToolStripButton1_Click(1, e)
        If status <> FT_ERRORS.FT_OK Then Exit Sub
        If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutHigh.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutHigh.Minimum Then
            UpDownOutHigh.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("value outside process range!")
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
fail_dac_read:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Lower-limit twin of cmdCal20mA_Click; the reading must lie strictly between the limits of
    ''' UpDownOutLow.
    ''' </summary>
    Private Sub cmdCal4mA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal4mA.Click
        Dim status As FT_ERRORS
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        On Error GoTo fail_dac_read
        ToolStripButton1_Click(1, e)
        If status <> FT_ERRORS.FT_OK Then Exit Sub
        If MY_PROCESS_DATA.PROCESS_DATA(2) < UpDownOutLow.Maximum And MY_PROCESS_DATA.PROCESS_DATA(2) > UpDownOutLow.Minimum Then
            UpDownOutLow.Value = MY_PROCESS_DATA.PROCESS_DATA(2)
        Else
            MessageBox.Show("value outside process range!")
        End If
        Timer1.Enabled = True
        Warning.Visible = True
        Me.Cursor = Cursors.Default
        Exit Sub
fail_dac_read:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Blanks the input, process, °F, output, percent and cold junction labels.
    ''' </summary>
    Private Sub clear_process_data()
        ' clear previous process data
        lblIn1Signal.Text = ""
        lblCh1Proces.Text = ""
        lblCh1Process_degF.Text = ""
        lblOut1Signal.Text = ""
        lblCh1PerOut.Text = ""
        ColdJunction.Text = "" ' clear cold junction display
    End Sub

    ' looks for changes made in the editor
    Private Sub ErrorOutSignal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorOutSignal.ValueChanged
        ' Any editor change marks the settings as unwritten and hides the live calibration
        ' buttons.
        Set_Update()
    End Sub


    Private Sub SensorOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset.ValueChanged
        If (loading = True) Then
            Exit Sub
        End If
        loading = True
        ' Offsets are differences, so only the 1.8 factor applies, with no +32. Example: 5 °C
        ' gives 9 °F.
        SensorOffset_degF.Value = SensorOffset.Value * 1.8
        loading = False
        Warning.Visible = True
    End Sub

    Private Sub filter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filter.ValueChanged
        Set_Update()
        Warning.Visible = True
    End Sub

    Private Sub ToolStripButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myFolder As New specialfolder
        Dim filename As String
        ' specifies pdf location
        filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\1600T_Help.pdf"

        ' Process.Start hands the path to the shell, which opens it with the program registered
        ' for PDF files.
        System.Diagnostics.Process.Start(filename)


    End Sub


    ''' <summary>
    ''' Marks pending changes: shows Warning, and hides and disables both calibration buttons and
    ''' their label.
    ''' </summary>
    Private Sub Set_Update()
        Warning.Visible = True
        cmdCal4mA.Enabled = False
        cmdCal4mA.Visible = False
        cmdCal20mA.Enabled = False
        cmdCal20mA.Visible = False
        labelLiveCal.Visible = False
    End Sub
    ''' <summary>
    ''' Reverse of Set_Update: hides Warning, and shows and enables the calibration controls again.
    ''' </summary>
    Private Sub clr_update()
        Warning.Visible = False
        ' turn on calibration buttons
        cmdCal4mA.Enabled = True
        cmdCal4mA.Visible = True
        cmdCal20mA.Enabled = True
        cmdCal20mA.Visible = True
        labelLiveCal.Visible = True


    End Sub

    '  tools common with the TG here 

    Private Sub EditorGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditorGuideToolStripMenuItem.Click
        ' open the virtual device editor guide
        Dim myFolder As New specialfolder
        Dim filename As String
        filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\1600T_Help.pdf"
        System.Diagnostics.Process.Start(filename)

    End Sub
    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myFolder As New specialfolder
        Dim filename As String
        filename = myFolder.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Supplier_Name & "\USB Speed Link Data\USB_Link\Help\1600T User Guide.pdf"
        System.Diagnostics.Process.Start(filename)
    End Sub


    ''' <summary>
    ''' Starts monitoring: Timer4 ticks every 300 ms from an EventCount of zero, and Timerscan fires
    ''' once per ScanRate minutes. Example: a ScanRate of 2 gives 2 × 60000 = 120000 ms.
    ''' </summary>
    Private Sub ButtonScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonScreen.Click
        Timer4.Enabled = True
        Timer4.Interval = 300
        EventCount = 0


        lblMonitor.Text = "RECORDING"
        lblMonitor.ForeColor = Color.Red

        ' set up and start system by calculating the scan rate
        Timerscan.Interval = (ScanRate.Value * 60000)
        ' The interval is set before start_scan, and Timerscan is enabled only after it returns.
        start_scan()

        ToolStripButtonScan.ForeColor = Color.Black


        Timerscan.Enabled = True
        PanelMonitor.Visible = True

        ButtonHalt.Visible = True
        ButtonScreen.Visible = False
        ButtonHalt.Focus()

    End Sub

    ''' <summary>
    ''' Stops both timers, hides the monitor panel and label, and restores the scan button image.
    ''' </summary>
    Private Sub ButtonHalt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHalt.Click
        Timer4.Enabled = False
        ToolStripButtonScan.Image = My.Resources.record8

        PanelMonitor.Visible = False

        ButtonHalt.Visible = False
        ButtonScreen.Visible = False
        ButtonScreen.BackColor = Color.LightGray
        Timerscan.Enabled = False
        lblMonitor.ForeColor = Color.Black
        lblMonitor.Visible = False
    End Sub

    Private Sub ScanRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanRate.ValueChanged
        ' Keeps the interval in step while scanning; ScanRate × 60000 must stay at 1 or more,
        ' since a Windows Forms timer rejects smaller intervals.
        Timerscan.Interval = (ScanRate.Value * 60000)
    End Sub

    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Closing the form is the whole action; this handler is separate from
        ' ToolStripButton1_Click, which the calibration buttons call.
        Me.Close()
    End Sub


    Private Sub updownlow_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updownlow_degF.ValueChanged
        If (loading = True) Then
            Exit Sub
        End If
        loading = True
        ' The factor 5/9 converts the difference. Example: 212 °F gives (212 - 32) * 5 / 9 = 100 °C.
        ' loading stops UpDownOutLow_ValueChanged from writing back to the °F control.
        Try
            UpDownOutLow.Value = (updownlow_degF.Value - 32.0) * 5.0 / 9.0
        Finally
            loading = False
        End Try
        Warning.Visible = True
    End Sub

    Private Sub updownhigh_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updownhigh_degF.ValueChanged
        If (loading = True) Then
            Exit Sub
        End If
        loading = True
        Try
            ' Finally clears loading even if the setter throws, as NumericUpDown does for a value
            ' outside Minimum to Maximum. Example: with an upper limit of 100 °C, 250 °F gives
            ' 121.1, which throws, yet loading is still reset.
            UpDownOutHigh.Value = (updownhigh_degF.Value - 32.0) * 5.0 / 9.0
        Finally
            loading = False
        End Try
        Warning.Visible = True
    End Sub

    Private Sub SensorOffset_degF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SensorOffset_degF.ValueChanged
        If (loading = True) Then
            Exit Sub
        End If

        loading = True
        ' Inverse of the °C offset mirror, with 0.55555 in place of 5/9 and no 32 subtracted.
        ' Example: 9 °F gives 4.99995.
        SensorOffset.Value = SensorOffset_degF.Value * 0.55555
        loading = False
        Warning.Visible = True

    End Sub

    Private Sub LBLtITLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBLtITLE.Click
        Warning.Visible = True 'so that it requires explicit write. 
    End Sub

    Private Sub Calibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calibration.Click
        ' Calibration and ExitCal only toggle the visibility of PanelCal.
        PanelCal.Visible = True
    End Sub

    Private Sub ExitCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitCal.Click
        PanelCal.Visible = False
    End Sub

    ''' <summary>
    ''' Sends dacCount 33428 to output 1 through Command_PRESET_ADDRESS_OUTPUT on dserial, after
    ''' clearing txtCalSample_1, and reveals ButtonCal0_5mA_1 only when the call returns FT_OK.
    ''' </summary>
    Private Sub ButtonPreset0_5mA_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPreset0_5mA_1.Click
        Dim dacCount As Single
        Dim ans As FT_ERRORS
        On Error GoTo exit_0_5mA

        txtCalSample_1.Text = ""
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        dacCount = 33428 ' mid load value
        ans = Command_PRESET_ADDRESS_OUTPUT(dserial, dacCount, 1)
        If ans <> FT_ERRORS.FT_OK Then
            MsgBox("preset 0.5mA  did not work due to communication error")
        Else
            ButtonCal0_5mA_1.Visible = True
        End If

        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub

exit_0_5mA:

        ' Any runtime error in the preset lands here, after which Timer1 and the cursor are
        ' restored as on the normal path.
        MsgBox("Exit Cal ")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' The method ends after the message, with Timer1 and the cursor already restored, so the
        ' calibrate button stays hidden.
        Exit Sub

    End Sub

End Class
