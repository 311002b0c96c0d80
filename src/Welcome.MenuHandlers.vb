' Handles the Welcome form's menu clicks. Each click opens a configuration screen, selection
' dialog or tool as a modal window, first setting the shared loading flag and, for forms that
' serve several models, SELECTED_MODEL and its description. QuickSelect asks Get_Connected_Device
' for a device name and calls the matching menu handler. A name that matches no case leads to a
' scan of the USB controller list for three HID id prefixes. Other handlers clear the per-device
' alert settings and turn the calibration flag on, behind a SHA-256 password check, or off.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Management

Partial Public Class Welcome
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' loading is set before the screen is constructed, so the flag is already True while that form
    ''' is built and loaded. ShowDialog blocks this handler until the screen is closed or hidden.
    ''' </summary>
    Private Sub VALNOTRA1603TCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA1603TC.Click
        loading = True
        Dim screen As New VALNOTRA1603TC
        screen.ShowDialog()


    End Sub

    ''' <summary>
    ''' Declared Public and also called by QuickSelect with a new empty EventArgs, so a detected
    ''' VALNOTRA1605P opens exactly as it does from the menu.
    ''' </summary>
    Public Sub VALNOTRA1605PToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA1605P.Click
        loading = True
        Dim screen As New VALNOTRA1605P
        screen.ShowDialog()

    End Sub


    Public Sub VALNOTRA1605TC_Click(sender As Object, e As EventArgs) Handles VALNOTRA1605TC.Click
        loading = True
        Dim screen As New VALNOTRA1605TC
        screen.ShowDialog()


    End Sub

    Private Sub DM650_Click(sender As Object, e As EventArgs)

        loading = True
        ' Opens the same DM650TM screen as DM650TM_Click further down.
        Dim screen As New DM650TM
        screen.ShowDialog()

    End Sub

    Private Sub FIELD_DISPLAY_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the volume calculator tool modally, following the same loading-then-ShowDialog pattern
    ''' as the device screens.
    ''' </summary>
    Private Sub VolumeCalculatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VolumeCalculatorToolStripMenuItem.Click
        loading = True

        Dim screen As New Volume_Calc
        screen.ShowDialog()

    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)

    End Sub

    Private Sub QuickSelectToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QuickSelect.Click
        ' The name is tested against each case in order, and the first match wins. Every matching
        ' branch then falls through to the Me.Enabled = True at the end, except the HID scan
        ' branches that return or exit early.
        Dim device As String = Get_Connected_Device()

        If device = "VALNOTRA1605P" Then
            ' Passes control to the menu handler instead of opening the form here, so the loading
            ' flag and any model assignment in that handler apply unchanged.
            VALNOTRA1605PToolStripMenuItem_Click(sender, New System.EventArgs())
        ElseIf device = "VALNOTRA1605TC" Then
            VALNOTRA1605TC_Click(sender, New System.EventArgs())
        ElseIf device = "VALNOTRA1605TH" Then
            VALNOTRA1605TH_Click(sender, New System.EventArgs())
        ElseIf device = "DIN_BRG" Then
            VALNOTRA1600B_Click(sender, New System.EventArgs())
        ElseIf device = "DIN_FRQ" Then
            loading = True
            ' DIN_FRQ opens a selection dialog rather than a single screen, because several
            ' VALNOTRA1600F screens exist; the menu handlers for them appear further down.
            Dim screen As New VALNOTRA1600F_Selection_Dialog()
            screen.ShowDialog()
        ElseIf device = "VALNOTRA1610" Then
            ' VALNOTRA1610, DIN_TX, TXDIN1610, ASCON_ZTT53 and KOS1610 all open the same VALNOTRA1610
            ' screen.
            VALNOTRA1610_Click(sender, New System.EventArgs())
        ElseIf device = "DIN_TX" Then
            VALNOTRA1610_Click(sender, New System.EventArgs())
        ElseIf device = "TXDIN1610" Then
            VALNOTRA1610_Click(sender, New System.EventArgs())
        ElseIf device = "ASCON_ZTT53" Then
            VALNOTRA1610_Click(sender, New System.EventArgs())
        ElseIf device = "KOS1610" Then
            VALNOTRA1610_Click(sender, New System.EventArgs())

        ElseIf device = "DIN_UNI" Then
            loading = True
            ' DIN_UNI, like DIN_VI below, opens a selection dialog that covers the basic and
            ' advanced screens of its family.
            Dim screen As New VALNOTRA1600T_Selection_Dialog()
            screen.ShowDialog()
        ElseIf device = "LOOPTRIP" Then
            ' LOOPTRIP and DINTRIP2 each have their own handler, separate from the VALNOTRA1630 group
            ' below.
            VALNOTRA1636_2_Click(sender, New System.EventArgs())
        ElseIf device = "DINTRIP2" Then
            VALNOTRA1633_2_Click(sender, New System.EventArgs())
        ElseIf device = "VALNOTRA1630" Then
            ' VALNOTRA1630, DIN_TRIP, TXDIN1630 and KOS1630 share one handler, as do the four VALNOTRA1620
            ' names after them.
            VALNOTRA1630_2_Click(sender, New System.EventArgs())
        ElseIf device = "DIN_TRIP" Then
            VALNOTRA1630_2_Click(sender, New System.EventArgs())
        ElseIf device = "TXDIN1630" Then
            VALNOTRA1630_2_Click(sender, New System.EventArgs())
        ElseIf device = "KOS1630" Then
            VALNOTRA1630_2_Click(sender, New System.EventArgs())
        ElseIf device = "VALNOTRA1620" Then
            VALNOTRA1620_Click(sender, New System.EventArgs())
        ElseIf device = "DIN_AMP" Then
            VALNOTRA1620_Click(sender, New System.EventArgs())
        ElseIf device = "TXDIN1620" Then
            VALNOTRA1620_Click(sender, New System.EventArgs())
        ElseIf device = "KOS1620" Then
            VALNOTRA1620_Click(sender, New System.EventArgs())

        ElseIf device = "DIN_VI" Then
            loading = True
            Dim screen As New VALNOTRA1600VI_Selection_Dialog()
            screen.ShowDialog()
        ElseIf device = "HART_HEAD" Then
            ' HART_HEAD maps to the VALNOTRA310 screen and USB_HEAD to VALNOTRA210, not to the
            ' ATEX variants of those screens.
            VALNOTRA310ToolStripMenuItem_Click(sender, New System.EventArgs())
        ElseIf device = "USB_HEAD" Then
            VALNOTRA210ToolStripMenuItem_Click(sender, New System.EventArgs())
        ElseIf device = "VALNOTRA1700" Then
            ' VALNOTRA1700, DIN_UNIV and KOS1700 all open the same VALNOTRA1700 screen.
            VALNOTRA1700_Click(sender, New System.EventArgs())
        ElseIf device = "DIN_UNIV" Then
            VALNOTRA1700_Click(sender, New System.EventArgs())
        ElseIf device = "KOS1700" Then
            VALNOTRA1700_Click(sender, New System.EventArgs())
        ElseIf device = "VALNOTRA710" Then
            VALNOTRA710_1_Click(sender, New System.EventArgs())
        ElseIf device = "USBCON" Then
            loading = True
            ' USBCON and USBCON_KOS both open the same QuickSelect form.
            Dim screen As New QuickSelect()
            screen.ShowDialog()
        ElseIf device = "USBCON_KOS" Then
            loading = True
            Dim screen As New QuickSelect()
            screen.ShowDialog()
        ElseIf device = "ATEX_CONFIG" Then
            loading = True
            Dim screen As New ATEX_Config_Selection_Dialog()
            screen.ShowDialog()
        ElseIf device = "RH_TEMP_IND1" Then
            ' The pairing follows the code rather than the digits: TEMP_IND2 opens DM650TM and
            ' TEMP_IND1 opens DM670TM, while PRESS_IND2 opens DM670PM and PRESS_IND1 opens
            ' DM650PM.
            DM650HM_Click(sender, New System.EventArgs())
        ElseIf device = "mA_IND1" Then
            DM650LP_Click(sender, New System.EventArgs())
        ElseIf device = "TEMP_IND2" Then
            DM650TM_Click(sender, New System.EventArgs())
        ElseIf device = "PRESS_IND2" Then
            DM670PM_Click(sender, New System.EventArgs())
        ElseIf device = "TEMP_IND1" Then
            DM670TM_Click(sender, New System.EventArgs())
        ElseIf device = "VA_IND1" Then
            DM650VI_Click(sender, New System.EventArgs())

        ElseIf device = "PRESS_IND1" Then
            DM650PM_Click(sender, New System.EventArgs())
        ElseIf device = "RT_IND1" Then
            DM650RT_Click(sender, New System.EventArgs())
        ElseIf device = "USB_DIN_TX" Then
            ' USB_DIN_TX opens VALNOTRA1615 and HART_DIN opens VALNOTRA315.
            VALNOTRA1615ToolStripMenuItem_Click(sender, New System.EventArgs())
        ElseIf device = "HART_DIN" Then
            VALNOTRA315ToolStripMenuItem_Click(sender, New System.EventArgs())
        ElseIf device = "VALNOTRA1400VI" Then
            VALNOTRA1400VI_Click(sender, New System.EventArgs())
        Else
            ' The HID devices below are found only by this scan of the USB controller list,
            ' reached when the name matched none of the cases above (Get_Connected_Device gives
            ' an error code as text when no FTDI device is attached). With no USB device at all
            ' the message shows here, once.
            Dim usb_device_ids As New System.Collections.ArrayList()
            ' Each entry is used as a device id string and matched only by its leading HID vendor
            ' and product prefix, so any suffix such as an instance path is ignored.
            usb_device_ids = Win32_UsbControllerDevice.GetList()
            If usb_device_ids.Count = 0 Then MessageBox.Show("No Device Connected")
            Dim lastitem As Integer = 0
            ' With an empty list lastitem becomes -1, so For 0 To -1 runs no iterations and
            ' control reaches the final Me.Enabled = True.
            lastitem = usb_device_ids.Count - 1
            ' Entries are checked in list order, and the first entry matching any of the three
            ' prefixes decides which screen opens; later entries are never examined.
            For i As Integer = 0 To lastitem
                Dim device_id As String = usb_device_ids(i)
                ' The 1720 and 1750 branches re-enable the window themselves because Return skips
                ' the shared Me.Enabled = True after the If chain.
                If device_id.StartsWith("HID\VID_2047&PID_088F") Then
                    loading = True
                    Dim screen As New VALNOTRA1720_Selection_Dialog()
                    screen.ShowDialog()
                    Me.Enabled = True
                    Return
                End If
                If device_id.StartsWith("HID\VID_2047&PID_0866") Then
                    loading = True
                    Dim screen As New VALNOTRA1750_Selection_Dialog()
                    screen.ShowDialog()
                    Me.Enabled = True
                    Return
                End If
                If device_id.StartsWith("HID\VID_2047&PID_08A1") Then
                    VALNOTRA160_mA_Click(sender, New System.EventArgs())
                    ' Exit For, unlike Return, leaves the loop but still reaches the final
                    ' Me.Enabled = True.
                    Exit For
                End If

                ' This check follows the three prefix tests, so a match on the last entry still
                ' opens its screen. For example, with three entries and none matching, i = 2
                ' equals lastitem, and the message shows once before Exit Sub skips the final
                ' re-enable.
                If i.Equals(lastitem) Then
                    MessageBox.Show("No Device Connected")
                    Exit Sub
                End If
            Next i
        End If
        ' A dialog that closes itself and opens the next screen from its button (QuickSelect, the
        ' selection dialogs) leaves this window disabled under Mono: it is enabled again here.
        Me.Enabled = True
    End Sub

    Private Sub VALNOTRA206CWToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA206CWToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA206CW
        screen.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the VALNOTRA1605_TH form, and is also reached from QuickSelect for VALNOTRA1605TH.
    ''' </summary>
    Private Sub VALNOTRA1605TH_Click(sender As Object, e As EventArgs) Handles VALNOTRA1605TH.Click
        loading = True
        Dim screen As New VALNOTRA1605_TH
        screen.ShowDialog()
    End Sub
    Private Sub DM670_Click(sender As Object, e As EventArgs)

        loading = True
        Dim screen As New DM670TM
        screen.ShowDialog()


    End Sub

    ''' <summary>
    ''' Opens DM650HM, the same screen as DM650HM_Click.
    ''' </summary>
    Private Sub DM600_1_Click(sender As Object, e As EventArgs)

        loading = True
        Dim screen As New DM650HM
        screen.ShowDialog()

    End Sub


    ''' <summary>
    ''' Opens DM650LP, the same screen as DM650LP_Click.
    ''' </summary>
    Private Sub DM730_Click(sender As Object, e As EventArgs)

        loading = True
        Dim screen As New DM650LP
        screen.ShowDialog()

    End Sub

    Private Sub VALNOTRA210ATEXToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub VALNOTRA310ATEXToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub VALNOTRA210ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA210ToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA210
        screen.ShowDialog()

    End Sub

    ''' <summary>
    ''' Declared Public; opens the ATEX variant of the VALNOTRA210 screen.
    ''' </summary>
    Public Sub VALNOTRA210XToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA210XToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA210ATEX
        screen.ShowDialog()

    End Sub

    ''' <summary>
    ''' Also called by QuickSelect for HART_HEAD, which therefore reaches the non-ATEX screen.
    ''' </summary>
    Public Sub VALNOTRA310ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA310ToolStripMenuItem.Click

        loading = True
        Dim screen As New VALNOTRA310
        screen.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the ATEX variant of the VALNOTRA310 screen.
    ''' </summary>
    Public Sub VALNOTRA310XToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA310XToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA310ATEX
        screen.ShowDialog()

    End Sub

    ''' <summary>
    ''' Resets the per-device prompt flags. Only the twelve settings listed are cleared, so a new
    ''' device's Alert setting must be added here to be reset too.
    ''' </summary>
    Private Sub ClearSystemDefaultsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearSystemDefaultsToolStripMenuItem.Click
        ' The wait cursor covers the settings writes and is put back afterwards; the values are
        ' set on My.Settings in memory only, and nothing here calls Save.
        Cursor = Cursors.WaitCursor
        My.Settings.VALNOTRA210Alert = False
        My.Settings.VALNOTRA310Alert = False
        My.Settings.VALNOTRA310XAlert = False
        My.Settings.VALNOTRA210XAlert = False
        My.Settings.VALNOTRA1605PAlert = False
        My.Settings.VALNOTRA1605TCAlert = False
        My.Settings.VALNOTRA1605THAlert = False
        My.Settings.VALNOTRA1615Alert = False
        My.Settings.VALNOTRA315Alert = False
        My.Settings.VALNOTRA320Alert = False.ToString()
        My.Settings.DM670TMAlert = False
        My.Settings.DM650LPAlert = False

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Settings > Reserved Functions > Turn On: the calibration buttons of the screens show only
    ''' after the calibration password is given here.
    ''' </summary>
    Private Sub TurnOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TurnOnToolStripMenuItem.Click
        Dim ans As String
        ' The entered text is hashed as it is; the calibration password itself is never stored or
        ' compared in plain form.
        ans = InputBox("Please enter your password…", " Enter Password", "")
        ' The text is encoded as UTF-8, and SHA-256 gives 32 bytes. BitConverter.ToString writes
        ' them as 32 uppercase hex pairs joined by dashes (95 characters), and removing the dashes
        ' leaves 64 characters. Customise.calibration_password must hold its hash in that same
        ' uppercase, undashed form, or no entry can match.
        If BitConverter.ToString(System.Security.Cryptography.SHA256.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(ans))).Replace("-", "") = Customise.calibration_password Then
            ' CALIBRATION_ON is shared state on Customise; TurnOff below sets it back to False.
            Customise.CALIBRATION_ON = True
        Else
            MsgBox("Wrong password")
        End If
    End Sub

    Private Sub TurnOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TurnOffToolStripMenuItem.Click
        ' Turning calibration off needs no password, and the flag is cleared even if it was never
        ' on.
        Customise.CALIBRATION_ON = False
    End Sub

    Private Sub Recovery_Click(sender As Object, e As EventArgs) Handles Recovery.Click
        loading = True
        Dim screen As New recovery
        screen.ShowDialog()
        ' recovery hides itself instead of closing, which under Mono leaves this window disabled.
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens the calculators tool modally, with loading set first as for the device screens.
    ''' </summary>
    Private Sub CalculatorPVToSignalSignalToPVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalculatorPVToSignalSignalToPVToolStripMenuItem.Click
        loading = True
        Dim screen As New Calculators
        screen.ShowDialog()
    End Sub

    Private Sub TemperatureConverterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TemperatureConverterToolStripMenuItem.Click
        loading = True
        Dim screen As New Temperature_Converter
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the Thermcouple_Cable_Search form, named as it stands.
    ''' </summary>
    Private Sub ThermocoupleCableSearchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ThermocoupleCableSearchToolStripMenuItem.Click
        loading = True
        Dim screen As New Thermcouple_Cable_Search
        screen.ShowDialog()
    End Sub

    Private Sub RTDCalculatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RTDCalculatorToolStripMenuItem.Click
        loading = True
        Dim screen As New RTD_Calc
        screen.ShowDialog()
    End Sub

    Private Sub DM670PMToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim screen As New DM670PM
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Also called by QuickSelect for TEMP_IND2.
    ''' </summary>
    Private Sub DM650TM_Click(sender As Object, e As EventArgs) Handles DM650TM.Click
        loading = True
        Dim screen As New DM650TM
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Also called by QuickSelect for RH_TEMP_IND1.
    ''' </summary>
    Private Sub DM650HM_Click(sender As Object, e As EventArgs) Handles DM650HM.Click
        loading = True
        Dim screen As New DM650HM
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Also called by QuickSelect for mA_IND1.
    ''' </summary>
    Private Sub DM650LP_Click(sender As Object, e As EventArgs) Handles DM650LP.Click
        loading = True
        Dim screen As New DM650LP
        screen.ShowDialog()
    End Sub

    Private Sub DM670TM_Click(sender As Object, e As EventArgs) Handles DM670TM.Click
        loading = True
        Dim screen As New DM670TM
        screen.ShowDialog()
    End Sub

    Private Sub DM670PM_Click(sender As Object, e As EventArgs) Handles DM670PM.Click
        loading = True
        Dim screen As New DM670PM
        screen.ShowDialog()
    End Sub

    Private Sub DM650RT_Click(sender As Object, e As EventArgs) Handles DM650RT.Click
        loading = True
        Dim screen As New DM650RT
        screen.ShowDialog()
    End Sub

    Private Sub DM650VI_Click(sender As Object, e As EventArgs) Handles DM650VI.Click
        loading = True
        Dim screen As New DM650VI
        screen.ShowDialog()
    End Sub

    Private Sub DM650PM_Click(sender As Object, e As EventArgs) Handles DM650PM.Click
        loading = True
        Dim screen As New DM650PM
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Also called by QuickSelect for USB_DIN_TX.
    ''' </summary>
    Private Sub VALNOTRA1615ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA1615ToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA1615
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Also called by QuickSelect for HART_DIN.
    ''' </summary>
    Private Sub VALNOTRA315ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA315ToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA315
        screen.ShowDialog()
    End Sub
    ''' <summary>
    ''' The model and its description are assigned before VALNOTRA206P is constructed, so they already
    ''' hold the VALNOTRA106P values while that form is created and loaded.
    ''' </summary>
    Private Sub VALNOTRA106P_Click(sender As Object, e As EventArgs) Handles VALNOTRA106P.Click
        ' VALNOTRA106P_MODEL and VALNOTRA106P_TITLE are referenced without the Customise prefix
        ' that the handlers below use.
        SELECTED_MODEL = VALNOTRA106P_MODEL
        SELECTED_MODEL_DESCRIPTION = VALNOTRA106P_TITLE

        loading = True
        Dim screen As New VALNOTRA206P
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA1400VI_Click(sender As Object, e As EventArgs) Handles VALNOTRA1400VI.Click
        loading = True
        Dim screen As New VALNOTRA1400VI
        screen.ShowDialog()
    End Sub

    Private Sub PressureCalculatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PressureCalculatorToolStripMenuItem.Click
        loading = True
        Dim screen As New Pressure_Converter
        screen.ShowDialog()
    End Sub


    ''' <summary>
    ''' Despite the menu item's name, this handler opens the VALNOTRA320ATEX form.
    ''' </summary>
    Public Sub VALNOTRA320ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA320ToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA320ATEX
        screen.ShowDialog()
    End Sub


    Private Sub DM645TM_Click(sender As Object, e As EventArgs) Handles DM645TM.Click
        loading = True
        Dim screen As New DM645TM
        screen.ShowDialog()
    End Sub

    Private Sub DM645LP_Click(sender As Object, e As EventArgs) Handles DM645LP.Click
        loading = True
        Dim screen As New DM645LP
        screen.ShowDialog()
    End Sub

    Private Sub NFC_Click(sender As Object, e As System.EventArgs) Handles NFC.Click

    End Sub

    ''' <summary>
    ''' Handles two menu items, VALNOTRA1600F and VALNOTRA1600F_2, so both open the basic screen.
    ''' </summary>
    Public Sub VALNOTRA1600FToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA1600F.Click, VALNOTRA1600F_2.Click
        loading = True
        Dim screen As New VALNOTRA1600F_BASIC
        screen.ShowDialog()
        ' The screen hides itself instead of closing, which under Mono leaves this window disabled.
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Both frequency menu items open the VALNOTRA1600F form itself.
    ''' </summary>
    Public Sub VALNOTRA1600FCounterModeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA1600F_Frequency.Click, VALNOTRA1600F_Frequency_2.Click
        loading = True
        Dim screen As New VALNOTRA1600F
        screen.ShowDialog()
        ' The screen hides itself instead of closing, which under Mono leaves this window disabled.
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Both counter menu items open the counter screen and re-enable this window afterwards, like
    ''' the two handlers above.
    ''' </summary>
    Public Sub VALNOTRA1600FCounterModeToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles VALNOTRA1600FCounter.Click, VALNOTRA1600FCounter_2.Click
        loading = True
        Dim screen As New VALNOTRA1600F_COUNTER
        screen.ShowDialog()
        ' The screen hides itself instead of closing, which under Mono leaves this window disabled.
        Me.Enabled = True
    End Sub

    Public Sub TemperatureConditionerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TemperatureConditionerToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA1600T
        screen.ShowDialog()
    End Sub

    Public Sub ProcessSignalConditionerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProcessSignalConditionerToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA1600T_PRO
        screen.ShowDialog()
    End Sub

    Public Sub BasicSetupToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BasicSetupToolStripMenuItem1.Click
        loading = True
        Dim screen As New VALNOTRA1600VI
        screen.ShowDialog()
    End Sub

    Public Sub AdvancedSetupToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AdvancedSetupToolStripMenuItem1.Click
        loading = True
        Dim screen As New VALNOTRA1600VI_AVA
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' The HID scan in QuickSelect opens a VALNOTRA1720 selection dialog rather than calling this
    ''' handler directly.
    ''' </summary>
    Public Sub VALNOTRA1720ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA1720ToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA1720T
        screen.ShowDialog()
    End Sub

    Public Sub VALNOTRA1720AdvancedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA1720AdvancedToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA1720A
        screen.ShowDialog()
    End Sub

    Public Sub VALNOTRA1750ToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles VALNOTRA1750ToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA1750
        screen.ShowDialog()
    End Sub

    Public Sub VALNOTRA1750AdvancedToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles VALNOTRA1750AdvancedToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA1750_M
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Also called by QuickSelect for DIN_BRG.
    ''' </summary>
    Private Sub VALNOTRA1600B_Click(sender As Object, e As EventArgs) Handles VALNOTRA1600B.Click
        loading = True
        Dim screen As New VALNOTRA1600B
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA1610_Click(sender As Object, e As EventArgs) Handles VALNOTRA1610.Click
        loading = True
        Dim screen As New VALNOTRA1610
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles two menu items, and QuickSelect calls it for LOOPTRIP.
    ''' </summary>
    Private Sub VALNOTRA1636_2_Click(sender As Object, e As EventArgs) Handles VALNOTRA1636_2.Click, VALNOTRA1636.Click
        loading = True
        Dim screen As New VALNOTRA1636
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles two menu items, and QuickSelect calls it for DINTRIP2.
    ''' </summary>
    Private Sub VALNOTRA1633_2_Click(sender As Object, e As EventArgs) Handles VALNOTRA1633_2.Click, VALNOTRA1633.Click
        loading = True
        Dim screen As New VALNOTRA1633
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles two menu items, and QuickSelect calls it for the four VALNOTRA1630 device names.
    ''' </summary>
    Private Sub VALNOTRA1630_2_Click(sender As Object, e As EventArgs) Handles VALNOTRA1630_2.Click, VALNOTRA1630.Click
        loading = True
        Dim screen As New VALNOTRA1630
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' QuickSelect calls this handler for VALNOTRA1620, DIN_AMP, TXDIN1620 and KOS1620.
    ''' </summary>
    Private Sub VALNOTRA1620_Click(sender As Object, e As EventArgs) Handles VALNOTRA1620.Click
        loading = True
        Dim screen As New VALNOTRA1620
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA1700_Click(sender As Object, e As EventArgs) Handles VALNOTRA1700.Click, VALNOTRA1700_2.Click
        loading = True
        Dim screen As New VALNOTRA1700
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the VALNOTRA710 form, and QuickSelect calls it for VALNOTRA710.
    ''' </summary>
    Private Sub VALNOTRA710_1_Click(sender As Object, e As EventArgs) Handles VALNOTRA710_1.Click
        loading = True
        Dim screen As New VALNOTRA710
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the VALNOTRA160 form, and QuickSelect calls it when a USB entry starts with the
    ''' PID_08A1 prefix.
    ''' </summary>
    Private Sub VALNOTRA160_mA_Click(sender As Object, e As EventArgs) Handles VALNOTRA160_mA.Click
        loading = True
        Dim screen As New VALNOTRA160
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' VALNOTRA206P is opened both here and by VALNOTRA106P_Click, and the two differ only in the
    ''' model and description assigned before construction.
    ''' </summary>
    Private Sub VALNOTRA206P_Click(sender As Object, e As EventArgs) Handles VALNOTRA206P.Click
        SELECTED_MODEL = Customise.VALNOTRA206P_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.VALNOTRA206P_TITLE
        loading = True
        Dim screen As New VALNOTRA206P
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' No model is assigned here, so SELECTED_MODEL keeps whatever value the last handler that set
    ''' it left behind.
    ''' </summary>
    Private Sub VALNOTRA206TC_Click(sender As Object, e As EventArgs) Handles VALNOTRA206TC.Click
        loading = True
        Dim screen As New VALNOTRA206TC
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA206TH_Click(sender As Object, e As EventArgs) Handles VALNOTRA206TH.Click
        SELECTED_MODEL = Customise.VALNOTRA206TH_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.VALNOTRA206TH_TITLE
        loading = True
        Dim screen As New VALNOTRA206TH
        screen.ShowDialog()
    End Sub

    Private Sub TEMPERATUREToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TEMPERATUREToolStripMenuItem1.Click
        ' TTR200 uses the TTR_HTR form for temperature and TTR_PRO below for process; each is told
        ' apart only by the model assigned first.
        SELECTED_MODEL = Customise.TTR200_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.TTR200
        loading = True
        Dim screen As New TTR_HTR
        screen.ShowDialog()
    End Sub

    Private Sub PROCESSToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PROCESSToolStripMenuItem1.Click
        SELECTED_MODEL = Customise.TTR200_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.TTR200
        loading = True
        Dim screen As New TTR_PRO
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' TTC200 uses TTC_HTC for temperature and TTC_PRO for process, following the same
    ''' assign-then-open order.
    ''' </summary>
    Private Sub TEMPERATUREToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TEMPERATUREToolStripMenuItem.Click
        SELECTED_MODEL = Customise.TTC200_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.TTC200
        loading = True
        Dim screen As New TTC_HTC
        screen.ShowDialog()
    End Sub

    Private Sub PROCESSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PROCESSToolStripMenuItem.Click
        SELECTED_MODEL = Customise.TTC200_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.TTC200
        loading = True
        Dim screen As New TTC_PRO
        screen.ShowDialog()
    End Sub

    Private Sub TTR200V_Click(sender As Object, e As EventArgs) Handles TTR200V.Click
        SELECTED_MODEL = Customise.TTR200V_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.TTR200V
        loading = True
        Dim screen As New TTR_HTR_V
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shares the TTR_HTR form with TTR200 and VALNOTRA1800XR; only the HTR200 model and
    ''' description set here tell them apart.
    ''' </summary>
    Private Sub TemperatureToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles TemperatureToolStripMenuItem2.Click
        SELECTED_MODEL = Customise.HTR200_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.HTR200
        loading = True
        Dim screen As New TTR_HTR
        screen.ShowDialog()
    End Sub

    Private Sub PROCESSToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles PROCESSToolStripMenuItem2.Click
        SELECTED_MODEL = Customise.HTR200_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.HTR200
        loading = True
        Dim screen As New TTR_PRO
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' HTR200V shares TTR_HTR_V with TTR200V but has its own process form, HTR_PRO_V, opened below.
    ''' </summary>
    Private Sub TEMPERTUREToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TEMPERTUREToolStripMenuItem.Click
        SELECTED_MODEL = Customise.HTR200V_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.HTR200V
        loading = True
        Dim screen As New TTR_HTR_V
        screen.ShowDialog()
    End Sub

    Private Sub PROCESSToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles PROCESSToolStripMenuItem3.Click
        SELECTED_MODEL = Customise.HTR200V_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.HTR200V
        loading = True
        Dim screen As New HTR_PRO_V
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Assigns the HTC200 model and opens TTC_HTC, the form also used for TTC200 and
    ''' VALNOTRA1800XTC.
    ''' </summary>
    Private Sub HTR200TC_Click(sender As Object, e As EventArgs) Handles HTR200TC.Click
        SELECTED_MODEL = Customise.HTC200_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.HTC200
        loading = True
        Dim screen As New TTC_HTC
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' The probe screens assign no model, so SELECTED_MODEL still holds the last value assigned by
    ''' another handler.
    ''' </summary>
    Private Sub PT100Probe_Click(sender As Object, e As EventArgs) Handles PT100Probe.Click
        loading = True
        Dim screen As New HTR_PT100_PROBE
        screen.ShowDialog()
    End Sub

    Private Sub PT100ProbeVolts_Click(sender As Object, e As EventArgs) Handles PT100ProbeVolts.Click
        loading = True
        Dim screen As New HTR_PT100_PROBE_V
        screen.ShowDialog()
    End Sub

    Private Sub STA206P_Click(sender As Object, e As EventArgs) Handles STA206P.Click
        loading = True
        Dim screen As New STA206P
        screen.ShowDialog()
    End Sub

    Private Sub ThermocoupleProbe_Click(sender As Object, e As EventArgs) Handles ThermocoupleProbe.Click
        loading = True
        Dim screen As New HTC_PROBE_FRM
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA160_V_Click(sender As Object, e As EventArgs) Handles VALNOTRA160_V.Click
        loading = True
        Dim screen As New VALNOTRA160V
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA160_M_Click(sender As Object, e As EventArgs) Handles VALNOTRA160_M.Click
        loading = True
        Dim screen As New VALNOTRA160M
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA161_Click(sender As Object, e As EventArgs) Handles VALNOTRA161.Click
        loading = True
        Dim screen As New VALNOTRA161
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA161DP_Click(sender As Object, e As EventArgs) Handles VALNOTRA161DP.Click
        loading = True
        Dim screen As New VALNOTRA161DP
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA162_Click(sender As Object, e As EventArgs) Handles VALNOTRA162.Click
        loading = True
        Dim screen As New VALNOTRA162
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA162DP_Click(sender As Object, e As EventArgs) Handles VALNOTRA162DP.Click
        loading = True
        Dim screen As New VALNOTRA162DP
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA203WToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VALNOTRA203WToolStripMenuItem.Click
        loading = True
        Dim screen As New VALNOTRA203W
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA1603P_Click(sender As Object, e As EventArgs) Handles VALNOTRA1603P.Click
        loading = True
        Dim screen As New VALNOTRA1603P
        screen.ShowDialog()
    End Sub

    Private Sub VALNOTRA1603I_Click(sender As Object, e As EventArgs) Handles VALNOTRA1603I.Click
        loading = True
        Dim screen As New VALNOTRA1603I
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' VALNOTRA1800XR reuses TTR_HTR and TTR_PRO, with its own model and description assigned
    ''' before each form is built.
    ''' </summary>
    Private Sub Temperature_VALNOTRA180xR_Click(sender As Object, e As EventArgs) Handles Temperature_VALNOTRA180xR.Click
        SELECTED_MODEL = Customise.VALNOTRA1800XR_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.VALNOTRA1800XR
        loading = True
        Dim screen As New TTR_HTR
        screen.ShowDialog()
    End Sub

    Private Sub ProcessVALNOTRA180xR_Click(sender As Object, e As EventArgs) Handles ProcessVALNOTRA180xR.Click
        SELECTED_MODEL = Customise.VALNOTRA1800XR_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.VALNOTRA1800XR
        loading = True
        Dim screen As New TTR_PRO
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' VALNOTRA1800XTC reuses TTC_HTC, with its model assigned before the form is built.
    ''' </summary>
    Private Sub TEMPERATURESEM180xTC_Click(sender As Object, e As EventArgs) Handles TEMPERATURESEM180xTC.Click
        SELECTED_MODEL = Customise.VALNOTRA1800XTC_MODEL
        SELECTED_MODEL_DESCRIPTION = Customise.VALNOTRA1800XTC
        loading = True
        Dim screen As New TTC_HTC
        screen.ShowDialog()
    End Sub

    ''' <summary>
    ''' The VELNOTRO menu item opens the VALNOTRA2000 form; no model is assigned first.
    ''' </summary>
    Private Sub VELNOTRO_Click(sender As Object, e As EventArgs) Handles VELNOTRO.Click
        loading = True
        Dim screen As New VALNOTRA2000
        screen.ShowDialog()
    End Sub
End Class
