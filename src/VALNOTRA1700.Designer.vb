<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA1700
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents TextBoxTag As System.Windows.Forms.TextBox
    Friend WithEvents LabelTagNumber As System.Windows.Forms.Label
    Friend WithEvents LabelRelaySetpoint As System.Windows.Forms.Label
    Friend WithEvents LabelRelay1 As System.Windows.Forms.Label
    Friend WithEvents LabelAnalogueOutputs As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents LabelOutputSignal As System.Windows.Forms.Label
    Friend WithEvents LabelElectricalValue As System.Windows.Forms.Label
    Friend WithEvents LabelData As System.Windows.Forms.Label
    Friend WithEvents OutputSignal As System.Windows.Forms.Label
    Friend WithEvents elec_value As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonReadProcess As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents LabelInputType As System.Windows.Forms.Label
    Friend WithEvents ToolStripButtonWorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonWorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelProcessScale As System.Windows.Forms.Panel
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButtonScan As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripWarning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LabelUnits As System.Windows.Forms.Label
    Friend WithEvents LabelSampleRate As System.Windows.Forms.Label
    Friend WithEvents LabelSensor As System.Windows.Forms.Label
    Friend WithEvents ComboBoxInputType As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxSample As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxProcessType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LabelProcessUnits As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LabelProcessUnits1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LabelOutputUnit1 As System.Windows.Forms.Label
    Friend WithEvents LabelAnalogueRangeTo As System.Windows.Forms.Label
    Friend WithEvents LabelAnalogueProcess As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAnaOutType As System.Windows.Forms.ComboBox
    Friend WithEvents NumUpDownDampFall As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownDampRise As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelAnalogueOutput As System.Windows.Forms.Label
    Friend WithEvents LabelProcessUnits2 As System.Windows.Forms.Label
    Friend WithEvents LabelAnalogueFall As System.Windows.Forms.Label
    Friend WithEvents LabelLoadUnits As System.Windows.Forms.Label
    Friend WithEvents NumUpDownOutputLoad As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxOptComp As System.Windows.Forms.CheckBox
    Friend WithEvents LabelOutputUnits2 As System.Windows.Forms.Label
    Friend WithEvents NumUpDownErrorSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBoxOutErrorSignal As System.Windows.Forms.ComboBox
    Friend WithEvents LabeAnalogueErrorSignal As System.Windows.Forms.Label
    Friend WithEvents LabelAnalogueButtonTrim As System.Windows.Forms.Label
    Friend WithEvents ComboBoxButtons As System.Windows.Forms.ComboBox
    Friend WithEvents LabelRelayDeadBand As System.Windows.Forms.Label
    Friend WithEvents LabelRelay2 As System.Windows.Forms.Label
    Friend WithEvents LabelRelayOff As System.Windows.Forms.Label
    Friend WithEvents LabelRelayOn As System.Windows.Forms.Label
    Friend WithEvents LabelRelayDelay As System.Windows.Forms.Label
    Friend WithEvents NumUpDownLowSignalOut As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownHighSignalOut As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownProcessOutHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownProcessOutLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownDelayOn2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownDelayOn1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelProcessUnits3 As System.Windows.Forms.Label
    Friend WithEvents NumUpDownDeadBand2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownDeadBand1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownSetpoint2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownSetpoint1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownDelayOff2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownDelayOff1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBoxInputUnits As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxTcSelect As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxRtdSelect As System.Windows.Forms.ComboBox
    Friend WithEvents PanelInputProcessrange As System.Windows.Forms.Panel
    Friend WithEvents LabelTempRangeTo As System.Windows.Forms.Label
    Friend WithEvents TextBoxTemperatureHigh As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTemperatureLow As System.Windows.Forms.TextBox
    Friend WithEvents LabelTemperatureRange As System.Windows.Forms.Label
    Friend WithEvents NumUpDownHighSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownLowSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBoxTripAction1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelRelayAction As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTripAction2 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelUserTrimApplied As System.Windows.Forms.Label
    Friend WithEvents LabelProcessVariable As System.Windows.Forms.Label
    Friend WithEvents Process As System.Windows.Forms.Label
    Friend WithEvents LabelColdJunction As System.Windows.Forms.Label
    Friend WithEvents Cold_Junction As System.Windows.Forms.Label
    Friend WithEvents NumUpDownHighProcess As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumUpDownLowProcess As System.Windows.Forms.NumericUpDown
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents LabelMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents NumUpDownScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelRate As System.Windows.Forms.Label
    Friend WithEvents ToolStripButtonHome As System.Windows.Forms.ToolStripButton
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ButtonCAL200mV As System.Windows.Forms.Button
    Friend WithEvents txtCal200mV As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal0mV As System.Windows.Forms.Button
    Friend WithEvents txtCal0mV As System.Windows.Forms.TextBox
    Friend WithEvents txtCal50mV As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal50mV As System.Windows.Forms.Button
    Friend WithEvents txtCalW As System.Windows.Forms.TextBox
    Friend WithEvents txtCal300R As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCalW As System.Windows.Forms.Button
    Friend WithEvents ButtonCHECK_50mV As System.Windows.Forms.Button
    Friend WithEvents ButtonCal300R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal100R As System.Windows.Forms.Button
    Friend WithEvents LabelInputCalibration As System.Windows.Forms.Label
    Friend WithEvents txtCal10V As System.Windows.Forms.TextBox
    Friend WithEvents txt1VCal As System.Windows.Forms.TextBox
    Friend WithEvents txtCal20mA As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10V As System.Windows.Forms.Button
    Friend WithEvents ButtonCal1V As System.Windows.Forms.Button
    Friend WithEvents ButtonCal20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0mA As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents LabelOutputCalibration As System.Windows.Forms.Label
    Friend WithEvents txtCalSample As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset10V As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset20mA As System.Windows.Forms.Button
    Friend WithEvents TxtCalOutput10V As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset4mA As System.Windows.Forms.Button
    Friend WithEvents TxtCalOutput20mA As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalOutput4mA As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCalOut10V As System.Windows.Forms.Button
    Friend WithEvents ButtonCalOut20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCalOut4mA As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

    Dim connection As Boolean
    Private my_process_Units As String
    Dim input_type As Integer
    Dim Data_1 As String
    Dim Data_2 As String
    Dim Data_3 As String
    Dim Data_4 As String
    Dim Data_5 As String
    Dim Data_6 As String
    Dim Data_7 As String
    Dim Data_8 As String
    Dim Data_9 As String
    Dim Data_10 As String
    Private CallingForm As Object
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Dim sync As Boolean
End Class
