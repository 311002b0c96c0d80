' Runs the main window's start-up and shutdown. On load it reads the settings, then sizes the
' arrays that the screens and comms routines share. It then sets the menu, title and two controls
' from Customise fields, so those steps must follow the settings read. Next it refuses to run
' beside the logging program and, when enabled, compares the published version with its own. On
' closing it saves My.Settings, and once closed it closes every other open form.
Imports System.IO

Partial Public Class Welcome
    Inherits System.Windows.Forms.Form

#Region "Load Event"
    Private Sub Welcome_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' ToArray takes a snapshot first: each Close removes a form from OpenForms, and changing
        ' that collection while looping over it would throw.
        For Each f As Form In My.Application.OpenForms.Cast(Of Form)().ToArray()
            f.Close()
        Next
    End Sub

    ''' <summary>
    ''' Loads SysaRex_settings.xml and shows it: each menu item whose name has a Customise switch
    ''' NAME_ON shows or hides with it and takes its text from NAME_MODEL.
    ''' </summary>
    Private Sub Welcome_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        XML_file_Handler.get_settings()
        SizeSharedBuffers()
        ApplySettings(MenuStrip1.Items)
        ' These are set after ApplySettings, so these switches override any _ON field it matched
        ' for the same items.
        QuickSelect.Visible = Customise.QUICKCONNECT_ON
        Tools.Visible = Customise.ToolOptions_ON
        Me.Text = Customise.Supplier_Title & " " & Customise.Supplier_version
        CheckIfLogSoftwareOpen()
        If Customise.UPDATECHECK_ON Then checkforupdate()
    End Sub

    ''' <summary>
    ''' Sizes the configuration images that the screens and the comms commands share, as their
    ''' structures' notes ask of their user, before any screen opens.
    ''' </summary>
    Private Sub SizeSharedBuffers()
        ' The shared transmitter configuration that the screens edit, sized as USB_FTDI.CONFIG_BLOCK asks of its user.
        With Globals.TX_CONFIG
            ' ReDim gives each array upper bound n, so fp(47) holds 48 values, 0 to 47. Without
            ' Preserve it also clears them, so calling this again would wipe any loaded data.
            ReDim .fp(47), .config_input_float(3), .config_input_byte(3), .config_output_floats(7), .config_output_int(3)
        End With
        ' The two channel configurations of the HID screens, sized as ReadComms fills them.
        With Globals.DATA_1
            ReDim .inputLin(47), .inputValue(3), .inputInt(3), .outAnaValue(7), .outAnaInt(7), .outTripValue(7), .outTripInt(7),
                  .mathValue(7), .commsInt(7), .expansionValue(7), .expantionInt(7)
        End With
        With Globals.DATA_2
            ReDim .inputLin(47), .inputValue(3), .inputInt(3), .outAnaValue(7), .outAnaInt(7), .outTripValue(7), .outTripInt(7),
                  .mathValue(7), .commsInt(7), .expansionValue(7), .expantionInt(7)
        End With
        With Smart_Display_comms.DM600_config
            ReDim .fp(47), .config_input_float(3), .config_input_byte(3), .floats(15), .int(15), .display_message_float(6),
                  .display_message(10), .display_alert(7), .display_temperature_on(7), .display_messageA_on(7), .display_messageB_on(7),
                  .relay_message_on_A(1), .relay_message_on_B(1)
        End With
        With Smart_Display_comms.DM600_CAL
            ReDim .in_cal(7), .out_cal(7), .First_Line_CalBox(23), .Final_Line_CalBox(23)
        End With
        With Globals.ECODIN_PROFILE_CONFIG
            ReDim .fp(47), .config_input_float(3), .config_input_byte(3)
        End With
        With Globals.CALIB
            ReDim .IN_CAL_DATA(7), .OUT_CAL_DATA(7)
        End With
        With Globals.VALNOTRA1600F_DATA
            ' The bounds match the XML element counts. byte_data(39) gives the 40 entries Byte1 to
            ' Byte40, and float_data(45) gives 46 for float1 to float46. Lin_data(31) gives 32, of
            ' which the save and load use the first 30.
            ReDim .byte_data(39), .float_data(45), .Lin_data(31)
        End With
        ' The HART transmitters' sensor tables, calibration, process block, IDs and VALNOTRA320 display block, as their comms fill them.
        With Globals.HART_TC_CONFIG
            ' In each HART table, Save_Hart_Xml writes fp(0) to fp(43) as C1 to C44 and fp(44) to
            ' fp(47) as the four CJ elements, hence 48 entries.
            ReDim .fp(47), .config_input_float(3), .config_input_byte(3)
        End With
        With Globals.HART_RTD_CONFIG
            ReDim .fp(47), .config_input_float(3), .config_input_byte(3)
        End With
        With Globals.HART_PROFILE_CONFIG
            ReDim .fp(47), .config_input_float(3), .config_input_byte(3)
        End With
        With hart_device_block_comms.HART_CAL
            ReDim .in_cal(15), .out_cal(7)
        End With
        With hart_display_comms.VALNOTRA320_display
            ReDim .display_message_float(7), .display_message(6), .display_messageA_on(7), .display_messageB_on(7)
        End With
        ReDim hart_device_block_comms.MY_HART_PROCESS_DATA.HART_PROCESS_DATA(19), Globals.cal_hex_buffer(127)
        ' Each gets three ID bytes. Save_Hart_Xml builds its short address from DeviceId(0) to
        ' DeviceId(2), so those must exist before a HART save.
        ReDim hart_device_block_comms.currentLongAddress.DeviceId(2), Globals.hpsNetmanInfo.LongSlaveAddress.DeviceId(2)
        With Globals.DATA_VALNOTRA160
            ReDim .input_config_floats(15), .config_ints(7), .modbus_ints(7), .serial_number(9),
                  .CH1_low_Range(3), .CH1_High_Range(3), .CH1_low_Signal(3), .CH1_High_Signal(3), .CH1_Error_Signal(3), .CH1_Source(3), .CH1_signal(3),
                  .CH2_low_Range(3), .CH2_High_Range(3), .CH2_low_Signal(3), .CH2_High_Signal(3), .CH2_Error_Signal(3), .CH2_Source(3), .CH2_signal(3)
        End With
    End Sub

    ''' <summary>
    ''' Matches menu items to Customise fields by name: an item named X is shown or hidden by X_ON
    ''' and retitled by X_MODEL. GetValue(Nothing) reads them as shared fields. A missing field, or
    ''' an X_MODEL of Nothing, leaves the item as designed.
    ''' </summary>
    Private Sub ApplySettings(ByVal items As ToolStripItemCollection)
        For Each item As ToolStripItem In items
            Dim switch_on = GetType(Customise).GetField(item.Name & "_ON")
            If switch_on IsNot Nothing Then item.Visible = CBool(switch_on.GetValue(Nothing))
            Dim model = GetType(Customise).GetField(item.Name & "_MODEL")
            If model IsNot Nothing AndAlso model.GetValue(Nothing) IsNot Nothing Then item.Text = model.GetValue(Nothing)
            ' Only menu items have drop-downs, so the recursion walks every submenu, including
            ' those under hidden items.
            If TypeOf item Is ToolStripMenuItem Then ApplySettings(CType(item, ToolStripMenuItem).DropDownItems)
        Next
    End Sub

    ''' <summary>
    ''' Closing the main window ends the program: the settings (alert flags) are kept.
    ''' </summary>
    Private Sub Welcome_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Each setting is read before the save: Mono writes one that was never read as empty text.
        For Each setting As System.Configuration.SettingsProperty In My.Settings.Properties
            My.Settings(setting.Name) = My.Settings(setting.Name)
        Next
        My.Settings.Save()
    End Sub
#End Region
#Region "Check Connection and Check for available V No"
    Private Sub checkforupdate()

        If Globals.CheckForInternetConnection = True Then
            updater.checkinternetconn()
            updater.checkupdate("http://updates.example/files/Products/399.txt", Customise.Supplier_version)

            Dim Tempfolderpath As String
            ' The update text is downloaded into a Temp folder under the local application data
            ' folder, read whole, then removed.
            Tempfolderpath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Temp"
            My.Computer.Network.DownloadFile("http://updates.example/files/Products/399.txt", Tempfolderpath & "\SysaRexUpdateFile.txt")

            Dim sr As New StreamReader(Tempfolderpath & "\SysaRexUpdateFile.txt")
            Dim Latestversion As String
            Latestversion = sr.ReadToEnd()
            ' The reader is closed before the delete so the file is no longer held open.
            sr.Close()
            If File.Exists(Tempfolderpath & "\SysaRexUpdateFile.txt") Then
                File.Delete(Tempfolderpath & "\SysaRexUpdateFile.txt")
                Debug.Print("File Deleted")
            End If

            Dim ltotal As System.Version = Nothing
            Dim ccmptotal As System.Version = Nothing
            ' And, not AndAlso, so both parses run, and versionsread is true only when both
            ' strings parse. Version compares each part as a number: 1.2.10 is newer than 1.2.9,
            ' though as text it sorts lower.
            Dim versionsread As Boolean = System.Version.TryParse(Latestversion.Trim(), ltotal) And System.Version.TryParse(Customise.Supplier_version.Trim(), ccmptotal)

            ' An equal or older published version, or either string failing to parse, ends the
            ' check silently.
            If versionsread AndAlso ccmptotal < ltotal Then
                Debug.Print(CStr(3))
                ' Only Yes starts the download; No and Cancel both just return.
                Select Case MessageBox.Show("A newer version of the software is available. Would you like to update Speedlink?", "Update Available", MessageBoxButtons.YesNoCancel)
                    Case Windows.Forms.DialogResult.Cancel
                    Case Windows.Forms.DialogResult.No
                    Case Windows.Forms.DialogResult.Yes
                        updater.getupdate("http://updates.example/files/Products/253.exe")
                End Select
            Else
                'Update of program not available
            End If
        Else
            Debug.Print("NO CONNECTION - UNABLE TO CHECK CONNECTION")
        End If

    End Sub
#End Region

    Private Sub CheckIfLogSoftwareOpen()
        ' Looks the logger up by process name, without the .exe extension.
        p = Process.GetProcessesByName("USB_Log_Link")

        If p.Count > 0 Then
            MessageBox.Show("Data Logging Software is running, Please close this before running this program. This will prevent communication issues.")
            ' The check runs again after the modal message, giving the user time to close the
            ' logger. If it has gone, start-up carries on; otherwise Welcome closes, and its
            ' FormClosed handler closes the other forms.
            p = Process.GetProcessesByName("USB_Log_Link")
            If p.Count > 0 Then
                Me.Close()
            End If
        End If
    End Sub

End Class
