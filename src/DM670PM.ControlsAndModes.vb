' Declares a set of designer-bound controls for the device form and handles how the form closes
' and how it switches between evaluation and connected looks. A user close becomes a hide: the
' timer stops, the USB port closes, and the form that opened this one is shown again. Any other
' close reason lets the form really close, and FormClosed does the same teardown. EvaluationMode
' and ConnectionMode mirror each other. The first disables the toolbar, read and calibration
' actions and greys a fixed list of tab pages, panels, grids and text boxes. The second re-enables
' the same actions and recolours the same list, so a control added to one list belongs in the
' other too.
Partial Public Class DM670PM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declaring the fields WithEvents lets handlers in this class attach to their events through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents LabelRly1Dia As System.Windows.Forms.Label
    Friend WithEvents PictureBoxRly2Dia As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxRly1Dia As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxRlyKeyDiaLatched As System.Windows.Forms.PictureBox
    Friend WithEvents ResetLatchedRelays As System.Windows.Forms.Button
    Friend WithEvents ToolStripButtonDownloadConfig As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComboBoxNullDigits As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents offset_setpoint_value As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelOffsetNote As System.Windows.Forms.Label
    Friend WithEvents SelectOffset As System.Windows.Forms.RadioButton
    Friend WithEvents PanelPresetOffset As System.Windows.Forms.Panel
    Friend WithEvents pnlLatLong As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LinkLabelViewOnMaps As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelLongLatSite As LinkLabel
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents ButtonWriteCoordianates As Button
    Friend WithEvents ButtonGetCoordianates As Button
    Friend WithEvents TextBoxLongitude As TextBox
    Friend WithEvents TextBoxLatitude As TextBox
    Private WithEvents Label32 As Label
    Friend WithEvents PanelPresetPressure As Panel
    Friend WithEvents ButtonSetPreset As Button
    Friend WithEvents Label99 As Label
    Friend WithEvents PresetValue As NumericUpDown
    Friend WithEvents Label88 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents butConversionTool As ToolStripButton
    Friend WithEvents Label34 As Label
    Friend WithEvents Panel_area As Panel
    Friend WithEvents sq_m As NumericUpDown
    Friend WithEvents sq_cm As NumericUpDown
    Friend WithEvents sq_mm As NumericUpDown
    Friend WithEvents Label35 As Label
    Friend WithEvents sq_in As NumericUpDown
    Friend WithEvents Label41 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Import_Correction As Button
    Friend WithEvents Export_Correction As Button

    ''' <summary>
    ''' Runs only when the close goes through: a user close with no wizard open is cancelled in
    ''' FormClosing and never reaches here.
    ''' </summary>
    Private Sub DM670PM_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed


        ' The teardown matches the user-close path in FormClosing, so the port is closed whichever
        ' way the form goes away.
        Timer1.Enabled = False
        USB_FTDI.Close_Port()

    End Sub
    Private Sub DM670PM_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' This check comes before the CloseReason test, so an open connection wizard cancels every
        ' close, including ones not started by the user.
        If Application.OpenForms.OfType(Of DM650ConnectionWizard).Any Then
            MessageBox.Show("Please close connection diagram before exiting")
            e.Cancel = True
            Exit Sub
        End If

        ' Closes from other causes, such as an application exit or an owner closing, skip the hide
        ' logic and let the form close.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True 'stop the form from closing (it will just close to the main form)
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        ' Hiding keeps this instance and its control values alive, so the same form can be shown
        ' again later.
        Me.Hide()

        ' A form shown without a caller leaves CallingForm as Nothing, and in that case no other
        ' form is brought back.
        If Not IsNothing(CallingForm) Then
            CallingForm.Show()
        End If
        ' Cleared so that a later close does not re-show an old caller; whoever next shows this
        ' form must set it again.
        CallingForm = Nothing

    End Sub
    ''' <summary>
    ''' Sets form to evaluation mode and disables the functional buttons
    ''' </summary>
    Private Sub EvaluationMode()
        ' The title shows the model plus the evaluation notice; ConnectionMode replaces the whole
        ' title, so nothing from this text is left after switching.
        Me.Text = Customise.DM670PM_MODEL + " No Device Connected - Evaluation Mode"

        ' These are the same actions that ConnectionMode enables, so neither mode leaves any of
        ' them in the other's state.
        ToolStripButtonWrite.Enabled = False
        ToolStripButtonRead.Enabled = False
        ToolStripButton1WorkingSave.Enabled = False
        ToolStripButton1WorkingLoad.Enabled = False
        ToolStripButtonFileSave.Enabled = False
        ToolStripButtonFileLoad.Enabled = False
        Help.Enabled = False
        READPROCESS.Enabled = False
        CalSample.Enabled = False
        ' The fixed indexes 0 to 5 expect TabControl1 to hold at least six pages; with fewer,
        ' TabPages throws ArgumentOutOfRangeException.
        TabControl1.TabPages(0).BackColor = Color.LightGray
        TabControl1.TabPages(1).BackColor = Color.LightGray
        TabControl1.TabPages(2).BackColor = Color.LightGray
        TabControl1.TabPages(3).BackColor = Color.LightGray
        TabControl1.TabPages(4).BackColor = Color.LightGray
        TabControl1.TabPages(5).BackColor = Color.LightGray

        ' Every control greyed here gets its connected colour back in ConnectionMode, so a control
        ' left off one list keeps the wrong colour after a switch.
        PanelDisplayOptions.BackColor = Color.LightGray
        PanelLedOptions.BackColor = Color.LightGray
        Grid.BackgroundColor = Color.LightGray
        PanelAvgLog.BackColor = Color.LightGray
        loScaleBar.BackColor = Color.LightGray
        hiScaleBar.BackColor = Color.LightGray
        DataGridProfile.BackgroundColor = Color.LightGray
        min_unit_pressure.BackColor = Color.LightGray
        max_unit_pressure.BackColor = Color.LightGray
        stdPressure_units.BackColor = Color.LightGray
        PanelFrontButtons.BackColor = Color.LightGray
        TextBoxMsgDisplay.BackColor = Color.LightGray
        TextBoxSensorError.BackColor = Color.LightGray
        TextBoxTimeDateNow.BackColor = Color.LightGray
        PanelTagContact.BackColor = Color.LightGray
        PanelAndroidPasskey.BackColor = Color.LightGray
        PanelMinMax.BackColor = Color.LightGray
        pnlLatLong.BackColor = Color.LightGray
        LabelMinDeviceReading.BackColor = Color.LightGray
        LabelMaximumDeviceReading.BackColor = Color.LightGray


    End Sub
    ''' <summary>
    ''' Sets form to connection mode and enables functional buttons
    ''' </summary>
    Private Sub ConnectionMode()

        ' Title is model, a space, the configured title and a trailing space.
        Me.Text = Customise.DM670PM_MODEL + " " + Customise.DM670PM_TITLE + " "
        ToolStripButtonWrite.Enabled = True
        ToolStripButtonRead.Enabled = True
        ToolStripButton1WorkingSave.Enabled = True
        ToolStripButton1WorkingLoad.Enabled = True
        ToolStripButtonFileSave.Enabled = True
        ToolStripButtonFileLoad.Enabled = True
        Help.Enabled = True
        READPROCESS.Enabled = True
        CalSample.Enabled = True


        ' The light blue 167, 205, 248 is used for tab pages, grids, scale bars, unit boxes and
        ' text boxes. The option panels at 149, 150, 152 and 159 use LightCyan instead. The same
        ' pages are set to LightGray in EvaluationMode.
        TabControl1.TabPages(0).BackColor = Color.FromArgb(167, 205, 248)
        TabControl1.TabPages(1).BackColor = Color.FromArgb(167, 205, 248)
        TabControl1.TabPages(2).BackColor = Color.FromArgb(167, 205, 248)
        TabControl1.TabPages(3).BackColor = Color.FromArgb(167, 205, 248)
        TabControl1.TabPages(4).BackColor = Color.FromArgb(167, 205, 248)
        TabControl1.TabPages(5).BackColor = Color.FromArgb(167, 205, 248)
        PanelDisplayOptions.BackColor = Color.LightCyan
        PanelLedOptions.BackColor = Color.LightCyan
        ' Grids take BackgroundColor rather than BackColor, which matches the property
        ' EvaluationMode sets on them.
        Grid.BackgroundColor = Color.FromArgb(167, 205, 248)
        PanelAvgLog.BackColor = Color.LightCyan
        loScaleBar.BackColor = Color.FromArgb(167, 205, 248)
        hiScaleBar.BackColor = Color.FromArgb(167, 205, 248)
        DataGridProfile.BackgroundColor = Color.FromArgb(167, 205, 248)
        min_unit_pressure.BackColor = Color.FromArgb(167, 205, 248)
        max_unit_pressure.BackColor = Color.FromArgb(167, 205, 248)
        stdPressure_units.BackColor = Color.FromArgb(167, 205, 248)
        PanelFrontButtons.BackColor = Color.LightCyan
        TextBoxMsgDisplay.BackColor = Color.FromArgb(167, 205, 248)
        TextBoxSensorError.BackColor = Color.FromArgb(167, 205, 248)
        TextBoxTimeDateNow.BackColor = Color.FromArgb(167, 205, 248)
        PanelTagContact.BackColor = Color.FromArgb(167, 205, 248)
        PanelAndroidPasskey.BackColor = Color.FromArgb(167, 205, 248)
        PanelMinMax.BackColor = Color.FromArgb(167, 205, 248)
        pnlLatLong.BackColor = Color.FromArgb(167, 205, 248)
        LabelMinDeviceReading.BackColor = Color.FromArgb(167, 205, 248)
        LabelMaximumDeviceReading.BackColor = Color.FromArgb(167, 205, 248)


    End Sub


End Class
