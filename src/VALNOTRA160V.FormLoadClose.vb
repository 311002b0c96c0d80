' Manages the form's lifecycle. On load it sizes the calibration buffers, resets the panels and
' toolbar to a no-device state, and then connects to the HID device. A close by the user is
' cancelled and becomes a hide that returns to the calling form. Closes for any other reason pass
' through to FormClosed. Both close paths stop Timer1 and Timerscan and disconnect from HID.
Imports System.Management
Imports Microsoft.VisualBasic.ControlChars


Partial Public Class VALNOTRA160V
    Inherits System.Windows.Forms.Form


    Private Sub VALNOTRA160_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HIDDLLInterface.DisconnectFromHID()
        Timer1.Enabled = False
        Timerscan.Enabled = False

    End Sub

    Private Sub VALNOTRA160_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only user-initiated closes are intercepted. Other close reasons are left to complete, so
        ' FormClosed does the cleanup for them.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        ' Cancelling keeps this form instance alive so it can be shown again later instead of
        ' being disposed.
        e.Cancel = True
        Timer1.Enabled = False
        Timerscan.Enabled = False
        HIDDLLInterface.DisconnectFromHID()
        Me.Hide()              'hide present
        If (IsNothing(CallingForm) = False) Then
            CallingForm.Show()             'Show Calling window
        End If
        ' Clearing the reference means a later close shows no caller unless CallingForm is
        ' assigned again before then.
        CallingForm = Nothing


    End Sub


    Private Sub VALNOTRA160_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The calibration tables and their raw copy (the 128 bytes of the calibration block), sized as on VALNOTRA1750.
        ReDim CAL_1.CalValue(15), CAL_2.CalValue(15), cal_hex_buffer(127)

        Dim tip As New ToolTip
        Me.Text = VALNOTRA160_MODEL
        TextBoxType.Text = VALNOTRA160_MODEL + " No Device Connected"

        If HELP_ON = True Then
            ToolStripButtonHelp.Visible = True
        Else
            ToolStripButtonHelp.Visible = False
        End If
        DefaultToEditor()
        CALIBRATION_ON = False
        PanelCalibration.Visible = False
        ' The loading flag stays True through all of the setup below and is cleared only after
        ' ConnectToHID returns.
        loading = True
        PanelLink4.BackColor = Color.WhiteSmoke
        PanelLink2.BackColor = Color.WhiteSmoke
        PanelLink3.BackColor = Color.WhiteSmoke
        PanelLink1.BackColor = Color.WhiteSmoke
        ' Read and Write start disabled because no device is connected yet.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonWrite.Visible = True
        ToolStripButtonRead.Enabled = False
        ToolStripButtonRead.Visible = True
        ToolStripButtonScan.Visible = False
        READPROCESS.Enabled = False
        READPROCESS.Visible = False
        CH1_Out_Panel.Visible = False
        Ch2_out_panel.Visible = False
        Panel_sensor_data.Visible = False
        ToolStripWarning.Visible = False
        PanelTag.Visible = False
        PanelOffset.Visible = False

        CH2_Panel.Enabled = True
        tip.SetToolTip(ScanRate, "Select or enter desired record update period in minutes")
        tip.SetToolTip(ButtonScreen, "Start recording - Begin recording data.")
        tip.SetToolTip(ButtonHalt, "Stop recording - Stop recording data.")
        ScanRate.Value = 1
        DefaultToEditor()
        ConnectedTodevice = False
        ' The connection attempt comes last, after every panel and button is in its no-device
        ' state.
        HIDDLLInterface.ConnectToHID(Me)
        loading = False
        USB_Busy = False
        PanelMonitor.Visible = False
        ToolStripWarning.Text = ""


    End Sub

  
End Class
