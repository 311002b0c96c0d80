<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VALNOTRA210
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list: its timers stop with it.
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

    ''' <summary>
    ''' Each WithEvents field keeps its Handles-clause handlers attached to whatever object it
    ''' currently holds. Assigning a new control to the field moves those handlers to it and
    ''' detaches them from the old one.
    ''' </summary>
    Friend WithEvents DataSet1 As System.Data.DataSet
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread. A Tick handler therefore does not run
    ''' alongside any other handler of this form, unless a handler pumps messages, for example with
    ''' Application.DoEvents.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadLiveData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' Inside this class Help means this drop-down button, so calls into the
    ''' System.Windows.Forms.Help class must be written with the full namespace.
    ''' </summary>
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents ButtonCal0mV As System.Windows.Forms.Button
    Friend WithEvents txtCal0m_A As System.Windows.Forms.TextBox
    Friend WithEvents textCal200mV_A As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal200mV As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents textCal10000R As System.Windows.Forms.TextBox
    Friend WithEvents textCal2000R As System.Windows.Forms.TextBox
    Friend WithEvents textCal500R As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal10000R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal2000R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal500R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal50R As System.Windows.Forms.Button
    Friend WithEvents ButtonCalmV As System.Windows.Forms.Button
    Friend WithEvents ButtonCalResistance As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset0_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_0_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal20_0mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4_0mA_1 As System.Windows.Forms.Button

    Friend WithEvents Panel_USB_Connected_Data As System.Windows.Forms.Panel
    Friend WithEvents PanelLiveData As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents mA_value As System.Windows.Forms.TextBox
    Friend WithEvents Percent_out_value As System.Windows.Forms.TextBox
    Friend WithEvents PV_value As System.Windows.Forms.TextBox
    Friend WithEvents ambient_value As System.Windows.Forms.TextBox
    Friend WithEvents ProfileIn As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel

    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents lbl_raw_sw As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents lbl_raw_ohms As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents lbl_raw_mV As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents lbl_raw_TC_mV As System.Windows.Forms.TextBox
    Friend WithEvents txtCal_200mV_B As System.Windows.Forms.TextBox
    Friend WithEvents txtcal_0mV_B As System.Windows.Forms.TextBox
    Friend WithEvents DataSet2 As System.Data.DataSet
    Friend WithEvents SensorB As System.Windows.Forms.TextBox
    Friend WithEvents SensorA As System.Windows.Forms.TextBox
    Friend WithEvents lblSensorWireError As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents txtLoopAdcError As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents DataLog As System.Windows.Forms.TabPage
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ClearLoggedData As System.Windows.Forms.Button
    Friend WithEvents Label68 As System.Windows.Forms.Label
    ''' <summary>
    ''' This field hides the System.Windows.Forms.DataGrid type inside this class, so a bare
    ''' DataGrid here always means this DataGridView.
    ''' </summary>
    Friend WithEvents DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonReadLog As System.Windows.Forms.Button
    ''' <summary>
    ''' Inside this class the bare name Diagnostics binds to this TabPage before the
    ''' System.Diagnostics namespace is searched, so code here must write System.Diagnostics in full
    ''' to reach that namespace.
    ''' </summary>
    Friend WithEvents Diagnostics As System.Windows.Forms.TabPage
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents txtCalBy As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents txtCalCertNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents lblHistoryUnits As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TxtMaxPV As System.Windows.Forms.TextBox
    Friend WithEvents TxtMinPV As System.Windows.Forms.TextBox
    Friend WithEvents TxtOperationTime As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalOperationTime As System.Windows.Forms.TextBox
    Friend WithEvents ButtonReadHistory As System.Windows.Forms.Button
    Friend WithEvents Output As System.Windows.Forms.TabPage
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel_Loop_output As System.Windows.Forms.Panel
    Friend WithEvents Panel_Loop_Range As System.Windows.Forms.Panel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value on a NumericUpDown outside its Minimum to Maximum range throws
    ''' ArgumentOutOfRangeException. Before loading values read from a device or a file, widen the
    ''' limits first.
    ''' </summary>
    Friend WithEvents MinLoopCurrent As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents MaxLoopCurrent As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel_Loop_Preset As System.Windows.Forms.Panel
    Friend WithEvents PresetOutputValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetOutputcheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' PVLow and PVHigh are subject to the same Minimum to Maximum check when their values are set
    ''' from code.
    ''' </summary>
    Friend WithEvents PVLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PVHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblPV_Out_Range_Units As System.Windows.Forms.Label
    Friend WithEvents ProcessScaling As System.Windows.Forms.TabPage
    Friend WithEvents PanelProfile As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents PanelScaling As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ProfileInHi As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProfileInLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblProfileInUnits As System.Windows.Forms.Label
    Friend WithEvents lblsensorrange_profile As System.Windows.Forms.Label
    Friend WithEvents DataGridChannel As System.Windows.Forms.DataGridView
    Friend WithEvents PanelTempWizard As System.Windows.Forms.Panel
    Friend WithEvents DegC2K As System.Windows.Forms.Button
    Friend WithEvents DegC2DegR As System.Windows.Forms.Button
    Friend WithEvents DegC2DegF As System.Windows.Forms.Button
    Friend WithEvents LblTempWizard As System.Windows.Forms.Label
    Friend WithEvents DegC2DegC As System.Windows.Forms.Button
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents ProfileOutHi As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProfileOutLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CboPVUnits As System.Windows.Forms.ComboBox
    Friend WithEvents Sensor As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelSensorConfig As System.Windows.Forms.Panel
    Friend WithEvents SensorA_Fail As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel_sensor_b As System.Windows.Forms.Panel
    Friend WithEvents lblSenBFail As System.Windows.Forms.Label
    Friend WithEvents SensorB_fail As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorOffset_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSenBOffset As System.Windows.Forms.Label
    Friend WithEvents SensorOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents SensorAFailLabel As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelSensorSelect As System.Windows.Forms.Panel
    Friend WithEvents CboSelectSensor As System.Windows.Forms.ComboBox
    Friend WithEvents Panel_TC_Select As System.Windows.Forms.Panel
    Friend WithEvents Select_TC_Type As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents FixedCJ_value As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboTC As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These two choices follow the same rule: within one parent container, checking one unchecks
    ''' the other.
    ''' </summary>
    Friend WithEvents RadioButtonCJFixed As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCJAuto As System.Windows.Forms.RadioButton
    Friend WithEvents Panel_Res_wires As System.Windows.Forms.Panel
    ''' <summary>
    ''' RadioButtons that share a parent container uncheck one another automatically, so only one
    ''' wiring choice in that container can be checked at a time.
    ''' </summary>
    Friend WithEvents RadioButton4Wire As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3Wire As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2Wire As System.Windows.Forms.RadioButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel_RTD_Ohms_Select As System.Windows.Forms.Panel
    Friend WithEvents Select_RTD_Type As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboRTD As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblSensor_Range As System.Windows.Forms.ListView
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' Inside this class the bare name TabControl means this field, not the
    ''' System.Windows.Forms.TabControl type. That is why the declaration spells the type out in
    ''' full, and any new code here that needs the type must qualify it the same way.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents ButtonResetOperationData As System.Windows.Forms.Button
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents ButtonResetCalDate As System.Windows.Forms.Button
    Friend WithEvents LblCalDate As System.Windows.Forms.TextBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Setpoint As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetInput As System.Windows.Forms.CheckBox
    Friend WithEvents CboDataLogRate As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCal1000mV_B As System.Windows.Forms.TextBox
    Friend WithEvents TxtCal1000mV_A As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal1000mV As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DegC2DegRunit As System.Windows.Forms.Button
    Friend WithEvents DegC2DegFunits As System.Windows.Forms.Button
    Friend WithEvents LoadCal As System.Windows.Forms.Button
    Friend WithEvents SaveCal As System.Windows.Forms.Button
    Friend WithEvents SaveAllDataToPC As System.Windows.Forms.Button
    Friend WithEvents LblInfoProcessRange As System.Windows.Forms.Label
    Friend WithEvents Lbl_Profile_out_Range As System.Windows.Forms.Label
    Friend WithEvents lblInfoProcessUnits As System.Windows.Forms.Label
    Friend WithEvents Lbl_Profile_in_Range As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The three scaling choices exclude one another in the same way when they share a parent.
    ''' </summary>
    Friend WithEvents ScalieProfileOn As System.Windows.Forms.RadioButton
    Friend WithEvents ScaleOn As System.Windows.Forms.RadioButton
    Friend WithEvents ScaleOff As System.Windows.Forms.RadioButton
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblPVUnits As System.Windows.Forms.Label
    Friend WithEvents PanelSegments As System.Windows.Forms.Panel
    Friend WithEvents lblLoopOff As System.Windows.Forms.Label
    ''' <summary>
    ''' Like Timer1, Timerscan and ReadRefreshTimer, these timers share the UI thread. Ticks that
    ''' fall due while a handler is still busy are merged rather than queued once per interval.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents ConnectionDiagramButton As System.Windows.Forms.Button
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents TextboxTag As System.Windows.Forms.TextBox
    Friend WithEvents ResetCal As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSensorB As System.Windows.Forms.Label
    Friend WithEvents ButtonSensorAHigh As System.Windows.Forms.Button
    Friend WithEvents buttonSensorALow As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents butSenBBurnLow As System.Windows.Forms.Button
    Friend WithEvents butSenBBurnHigh As System.Windows.Forms.Button
    Friend WithEvents ButtonPlusSeconds As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblAutoReadSeconds As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ButtonMiniusSeconds As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonAutoRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ReadRefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents lblOhmsNote As System.Windows.Forms.Label
    Friend WithEvents lblSlidewireWarning As System.Windows.Forms.Label
    Friend WithEvents CheckBoxNamur43 As System.Windows.Forms.CheckBox

    'variables 

    Dim minutes_elapsed As ULong
    ''' <summary>
    ''' A Dim at class level is Private to this class. Booleans start as False and numbers as zero
    ''' until they are set.
    ''' </summary>
    Dim connection As Boolean
    Dim preview As Boolean
    Dim edit As Boolean
    Dim offset As Boolean
    Dim edit_sensor As Boolean
    ''' <summary>
    ''' Strings start as Nothing, and calling a member such as Length on one that was never assigned
    ''' throws NullReferenceException.
    ''' </summary>
    Dim my_filename As String
    Dim filename As String
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time As String
    Dim my_date As String

    Dim Lin_Type As Byte
    Public PresentTab As Byte
    Public setup As Boolean
    ''' <summary>
    ''' These three fields are Byte, so each holds only 0 to 255. Storing a value outside that range
    ''' throws OverflowException under default checking. Because they are Public, code outside this
    ''' class can change them.
    ''' </summary>
    Public max_segments As Byte
    Public max_poly_coefficients As Byte
    Public max_X_Y_coefficients As Byte
    ''' <summary>
    ''' This is typed as Object, so no member used through it is checked at compile time against a
    ''' form type.
    ''' </summary>
    Dim CallingForm As Object
    Dim mlabel() As Windows.Forms.Label

    'Diagnostic page 

    Dim Operating_time_from_manufacture As String
    Dim Operating_time As String

    Dim ConnectedTodevice As Boolean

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
    Dim temp_srt As String
    ''' <summary>
    ''' A ListViewItem can belong to only one ListView at a time. Adding an instance that is already
    ''' in a list throws ArgumentException, so each row added needs a new item assigned to this
    ''' field.
    ''' </summary>
    Dim itm As ListViewItem
    Dim PV_units As String
    Dim SV_units As String
    Dim TV_units As String
    Dim temperature_mode As Boolean
    Dim device_status As Byte

    'profile variables below 

    Dim profile_input_Units As String

    Dim user_in_low As Decimal
    Dim user_in_high As Decimal

    Dim user_out_low As Decimal
    Dim user_out_high As Decimal

    Dim title As String

    'variables below are for logged data display 

    Dim chart_log_No As Integer

    'variables below used to set output 
    Dim sensor_rangeText As String
    Dim process_mode As Byte 'scale on or off 
    Dim writeicon As Boolean 'used for read write icons
    Dim readicon As Boolean 'used for read write icons
    Dim sync As Boolean 'used to keep settings and dataset matched used when write pressed 

    'variables below used for connection wizard /setup 
    Dim oForm As VALNOTRA310ConnectionWizard

    'variables used for autoread functionality 

End Class
