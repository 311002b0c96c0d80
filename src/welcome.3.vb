Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Management

Partial Public Class Welcome
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each opener sets loading before constructing its form, so the flag is already True while
    ''' that form's constructor and Load run. ShowDialog is modal, so this handler does not return
    ''' until that screen closes.
    ''' </summary>
    Private Sub VALNOTRA1603TCToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1603TC
        welcome.ShowDialog()


    End Sub

    Public Sub VALNOTRA1605PToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1605P
        welcome.ShowDialog()

    End Sub


    Public Sub VALNOTRA1605TC_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1605TC
        welcome.ShowDialog()


    End Sub

    ''' <summary>
    ''' Opens the DM650TM screen, the same form DM650TM_Click opens.
    ''' </summary>
    Private Sub DM650_Click(sender As Object, e As EventArgs)

        loading = True
        Dim welcome As New DM650TM
        welcome.ShowDialog()

    End Sub

    Private Sub FIELD_DISPLAY_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub VolumeCalculatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VolumeCalculatorToolStripMenuItem.Click
        loading = True

        Dim welcome As New Volume_Calc
        welcome.ShowDialog()

    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)

    End Sub

    ''' <summary>
    ''' Opens the configuration screen that matches the name returned by Get_Connected_Device. Names
    ''' are checked top to bottom and the first match wins. Several names are aliases that share one
    ''' screen, so a new alias can call an existing handler.
    ''' </summary>
    Private Sub QuickSelectToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QuickSelect.Click
        Dim device As String = Get_Connected_Device()

        If device = "VALNOTRA1605P" Then
            VALNOTRA1605PToolStripMenuItem_Click(sender, New System.EventArgs())
        ElseIf device = "VALNOTRA1605TC" Then
            VALNOTRA1605TC_Click(sender, New System.EventArgs())
        ElseIf device = "VALNOTRA1605TH" Then
            VALNOTRA1605TH_Click(sender, New System.EventArgs())
        ElseIf device = "DIN_BRG" Then
            VALNOTRA1600B_Click(sender, New System.EventArgs())
        ElseIf device = "DIN_FRQ" Then
            ' DIN_FRQ, DIN_UNI, DIN_VI and ATEX_CONFIG open a selection dialog rather than one
            ' device screen.
            loading = True
            Dim welcome As New VALNOTRA1600F_Selection_Dialog()
            welcome.ShowDialog()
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
            Dim welcome As New VALNOTRA1600T_Selection_Dialog()
            welcome.ShowDialog()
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
            Dim welcome As New VALNOTRA1600VI_Selection_Dialog()
            welcome.ShowDialog()
        ElseIf device = "HART_HEAD" Then
            VALNOTRA310ToolStripMenuItem_Click(sender, New System.EventArgs())
        ElseIf device = "USB_HEAD" Then
            VALNOTRA210ToolStripMenuItem_Click(sender, New System.EventArgs())
        ElseIf device = "VALNOTRA1700" Then
            VALNOTRA1700_Click(sender, New System.EventArgs())
        ElseIf device = "DIN_UNIV" Then
            VALNOTRA1700_Click(sender, New System.EventArgs())
        ElseIf device = "KOS1700" Then
            VALNOTRA1700_Click(sender, New System.EventArgs())
        ElseIf device = "VALNOTRA710" Then
            VALNOTRA710_1_Click(sender, New System.EventArgs())
        ElseIf device = "USBCON" Then
            ' USBCON and USBCON_KOS both open the QuickSelect form.
            loading = True
            Dim welcome As New QuickSelect()
            welcome.ShowDialog()
        ElseIf device = "USBCON_KOS" Then
            loading = True
            Dim welcome As New QuickSelect()
            welcome.ShowDialog()
        ElseIf device = "ATEX_CONFIG" Then
            loading = True
            Dim welcome As New ATEX_Config_Selection_Dialog()
            welcome.ShowDialog()
        ElseIf device = "RH_TEMP_IND1" Then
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
            Dim your_ArrayList As New System.Collections.ArrayList()
            your_ArrayList = Win32_UsbControllerDevice.GetList()
            If your_ArrayList.Count = 0 Then MessageBox.Show("No Device Connected")
            Dim lastitem As Integer = 0
            lastitem = your_ArrayList.Count - 1
            For i As Integer = 0 To lastitem
                Dim thing As String = your_ArrayList(i)
                ' StartsWith compares only the vendor and product prefix, so any text after it in
                ' the ID still matches.
                If thing.StartsWith("HID\VID_2047&PID_088F") Then
                    loading = True
                    Dim welcome As New VALNOTRA1720_Selection_Dialog()
                    welcome.ShowDialog()
                    ' Returning here leaves before the last-item check, so a match on the final
                    ' entry does not also show the message.
                    Me.Enabled = True
                    Return
                End If
                If thing.StartsWith("HID\VID_2047&PID_0866") Then
                    loading = True
                    Dim welcome As New VALNOTRA1750_Selection_Dialog()
                    welcome.ShowDialog()
                    Me.Enabled = True
                    Return
                End If
                If thing.StartsWith("HID\VID_2047&PID_08A1") Then
                    VALNOTRA160_mA_Click(sender, New System.EventArgs())
                    Exit For
                End If

                ' Reached on the last entry only if no earlier entry has returned.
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

    Private Sub VALNOTRA206CWToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA206CW
        welcome.ShowDialog()
    End Sub
    Private Sub VALNOTRA1605TH_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1605_TH
        welcome.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens DM670TM, the same form DM670TM_Click opens.
    ''' </summary>
    Private Sub DM670_Click(sender As Object, e As EventArgs)

        loading = True
        Dim welcome As New DM670TM
        welcome.ShowDialog()


    End Sub

    ''' <summary>
    ''' Opens DM650HM, the same form DM650HM_Click opens.
    ''' </summary>
    Private Sub DM600_1_Click(sender As Object, e As EventArgs)

        loading = True
        Dim welcome As New DM650HM
        welcome.ShowDialog()

    End Sub


    ''' <summary>
    ''' Opens DM650LP, the same form DM650LP_Click opens.
    ''' </summary>
    Private Sub DM730_Click(sender As Object, e As EventArgs)

        loading = True
        Dim welcome As New DM650LP
        welcome.ShowDialog()

    End Sub

    Private Sub VALNOTRA210ATEXToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub VALNOTRA310ATEXToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub VALNOTRA210ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA210
        welcome.ShowDialog()

    End Sub

    Public Sub VALNOTRA210XToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA210ATEX
        welcome.ShowDialog()

    End Sub

    Public Sub VALNOTRA310ToolStripMenuItem_Click(sender As Object, e As EventArgs)

        loading = True
        Dim welcome As New VALNOTRA310
        welcome.ShowDialog()

    End Sub

    Public Sub VALNOTRA310XToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA310ATEX
        welcome.ShowDialog()

    End Sub

    ''' <summary>
    ''' Resets the per-device prompt flags. Only the eleven settings listed are cleared, so a new
    ''' device's Alert setting must be added here to be reset too.
    ''' </summary>
    Private Sub ClearSystemDefaultsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearSystemDefaultsToolStripMenuItem.Click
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
        ans = InputBox("Please enter your password…", " Enter Password", "")
        If ans = Customise.calibration_password Then
            Customise.CALIBRATION_ON = True
        Else
            MsgBox("Wrong password")
        End If
    End Sub

    Private Sub TurnOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TurnOffToolStripMenuItem.Click
        Customise.CALIBRATION_ON = False
    End Sub

    Private Sub Recovery_Click(sender As Object, e As EventArgs) Handles Recovery.Click
        loading = True
        Dim welcome As New recovery
        welcome.ShowDialog()
        ' recovery hides itself instead of closing, which under Mono leaves this window disabled.
        Me.Enabled = True
    End Sub

    Private Sub CalculatorPVToSignalSignalToPVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalculatorPVToSignalSignalToPVToolStripMenuItem.Click
        loading = True
        Dim welcome As New Calculators
        welcome.ShowDialog()
    End Sub

    Private Sub TemperatureConverterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TemperatureConverterToolStripMenuItem.Click
        loading = True
        Dim welcome As New Temperature_Converter
        welcome.ShowDialog()
    End Sub

    Private Sub ThermocoupleCableSearchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ThermocoupleCableSearchToolStripMenuItem.Click
        loading = True
        Dim welcome As New Thermcouple_Cable_Search
        welcome.ShowDialog()
    End Sub

    Private Sub RTDCalculatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RTDCalculatorToolStripMenuItem.Click
        loading = True
        Dim welcome As New RTD_Calc
        welcome.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens DM670PM, the same form DM670PM_Click opens.
    ''' </summary>
    Private Sub DM670PMToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New DM670PM
        welcome.ShowDialog()
    End Sub

    Private Sub DM650TM_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New DM650TM
        welcome.ShowDialog()
    End Sub

    Private Sub DM650HM_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New DM650HM
        welcome.ShowDialog()
    End Sub

    Private Sub DM650LP_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New DM650LP
        welcome.ShowDialog()
    End Sub

    Private Sub DM670TM_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New DM670TM
        welcome.ShowDialog()
    End Sub

    Private Sub DM670PM_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New DM670PM
        welcome.ShowDialog()
    End Sub

    Private Sub DM650RT_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New DM650RT
        welcome.ShowDialog()
    End Sub

    Private Sub DM650VI_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New DM650VI
        welcome.ShowDialog()
    End Sub

    Private Sub DM650PM_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New DM650PM
        welcome.ShowDialog()
    End Sub

    Private Sub VALNOTRA1615ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1615
        welcome.ShowDialog()
    End Sub

    Private Sub VALNOTRA315ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA315
        welcome.ShowDialog()
    End Sub
    ''' <summary>
    ''' The model and its description are assigned before VALNOTRA206P is constructed, so they already
    ''' hold the VALNOTRA106P values while that form is created and loaded.
    ''' </summary>
    Private Sub VALNOTRA106P_Click(sender As Object, e As EventArgs)
        SELECTED_MODEL = VALNOTRA106P_MODEL
        SELECTED_MODEL_DESCRIPTION = VALNOTRA106P_TITLE

        loading = True
        Dim welcome As New VALNOTRA206P
        welcome.ShowDialog()
    End Sub

    Private Sub VALNOTRA1400VI_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1400VI
        welcome.ShowDialog()
    End Sub

    Private Sub PressureCalculatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PressureCalculatorToolStripMenuItem.Click
        loading = True
        Dim welcome As New Pressure_Converter
        welcome.ShowDialog()
    End Sub


    Public Sub VALNOTRA320ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA320ATEX
        welcome.ShowDialog()
    End Sub


    Private Sub DM645TM_Click(sender As Object, e As EventArgs) Handles DM645TM.Click
        loading = True
        Dim welcome As New DM645TM
        welcome.ShowDialog()
    End Sub

    Private Sub DM645LP_Click(sender As Object, e As EventArgs) Handles DM645LP.Click
        loading = True
        Dim welcome As New DM645LP
        welcome.ShowDialog()
    End Sub

    Private Sub NFC_Click(sender As Object, e As System.EventArgs) Handles NFC.Click

    End Sub

    Public Sub VALNOTRA1600FToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1600F_BASIC
        welcome.ShowDialog()
    End Sub

    Public Sub VALNOTRA1600FCounterModeToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1600F
        welcome.ShowDialog()
    End Sub

    Public Sub VALNOTRA1600FCounterModeToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1600F_COUNTER
        welcome.ShowDialog()
    End Sub

    Public Sub TemperatureConditionerToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1600T
        welcome.ShowDialog()
    End Sub

    Public Sub ProcessSignalConditionerToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1600T_PRO
        welcome.ShowDialog()
    End Sub

    Public Sub BasicSetupToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1600VI
        welcome.ShowDialog()
    End Sub

    Public Sub AdvancedSetupToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1600VI_AVA
        welcome.ShowDialog()
    End Sub

    Public Sub VALNOTRA1720ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1720T
        welcome.ShowDialog()
    End Sub

    Public Sub VALNOTRA1720AdvancedToolStripMenuItem_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1720A
        welcome.ShowDialog()
    End Sub

    Public Sub VALNOTRA1750ToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1750
        welcome.ShowDialog()
    End Sub

    Public Sub VALNOTRA1750AdvancedToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1750_M
        welcome.ShowDialog()
    End Sub

    Private Sub VALNOTRA1600B_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1600B
        welcome.ShowDialog()
    End Sub

    Private Sub VALNOTRA1610_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1610
        welcome.ShowDialog()
    End Sub

    Private Sub VALNOTRA1636_2_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1636
        welcome.ShowDialog()
    End Sub

    Private Sub VALNOTRA1633_2_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1633
        welcome.ShowDialog()
    End Sub

    Private Sub VALNOTRA1630_2_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1630
        welcome.ShowDialog()
    End Sub

    Private Sub VALNOTRA1620_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1620
        welcome.ShowDialog()
    End Sub

    Private Sub VALNOTRA1700_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA1700
        welcome.ShowDialog()
    End Sub

    Private Sub VALNOTRA710_1_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA710
        welcome.ShowDialog()
    End Sub

    Private Sub VALNOTRA160_mA_Click(sender As Object, e As EventArgs)
        loading = True
        Dim welcome As New VALNOTRA160
        welcome.ShowDialog()
    End Sub
End Class
