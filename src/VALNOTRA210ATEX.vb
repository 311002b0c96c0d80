Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel.AsyncCompletedEventArgs
Imports System.Management.ManagementBaseObject


Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA210ATEX
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboRTD As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the lbl prefix this is a ListView, so its contents are items rather than a single
    ''' Text value.
    ''' </summary>
    Friend WithEvents lblSensor_Range As System.Windows.Forms.ListView
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ProcessScaling As System.Windows.Forms.TabPage
    Friend WithEvents PanelProfile As System.Windows.Forms.Panel
    Friend WithEvents PanelSegments As System.Windows.Forms.Panel
    ''' <summary>
    ''' The segment count comes from a NumericUpDown whose Value is a Decimal, while max_segments is
    ''' a Byte. Comparing or assigning the two needs a conversion, and anything above 255 overflows
    ''' the Byte.
    ''' </summary>
    Friend WithEvents segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Profile_out_Range As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ScalieProfileOn As System.Windows.Forms.RadioButton
    Friend WithEvents ScaleOn As System.Windows.Forms.RadioButton
    Friend WithEvents ScaleOff As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_Profile_in_Range As System.Windows.Forms.Label
    Friend WithEvents lblInfoProcessUnits As System.Windows.Forms.Label
    Friend WithEvents LblInfoProcessRange As System.Windows.Forms.Label
    Friend WithEvents PanelScaling As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ProfileInHi As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProfileInLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblProfileInUnits As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents lblPVUnits As System.Windows.Forms.Label
    Friend WithEvents ProfileOutHi As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProfileOutLo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblsensorrange_profile As System.Windows.Forms.Label
    Friend WithEvents CboPVUnits As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridChannel As System.Windows.Forms.DataGridView
    Friend WithEvents PanelTempWizard As System.Windows.Forms.Panel
    Friend WithEvents DegC2DegRunit As System.Windows.Forms.Button
    Friend WithEvents DegC2DegFunits As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DegC2K As System.Windows.Forms.Button
    Friend WithEvents DegC2DegR As System.Windows.Forms.Button
    Friend WithEvents DegC2DegF As System.Windows.Forms.Button
    Friend WithEvents LblTempWizard As System.Windows.Forms.Label
    Friend WithEvents DegC2DegC As System.Windows.Forms.Button
    Friend WithEvents Output As System.Windows.Forms.TabPage
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel_Loop_output As System.Windows.Forms.Panel
    Friend WithEvents Panel_Loop_Range As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' The loop current limits follow the same NumericUpDown rule. Widen Minimum and Maximum before
    ''' writing a Value that lies outside the current range.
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
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextboxTag As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PVLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PVHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblPV_Out_Range_Units As System.Windows.Forms.Label
    Friend WithEvents Diagnostics As System.Windows.Forms.TabPage
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents SaveAllDataToPC As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite the Lbl prefix this is a TextBox.
    ''' </summary>
    Friend WithEvents LblCalDate As System.Windows.Forms.TextBox
    Friend WithEvents ButtonResetCalDate As System.Windows.Forms.Button
    Friend WithEvents ButtonResetOperationData As System.Windows.Forms.Button
    Friend WithEvents Label86 As System.Windows.Forms.Label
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
    Friend WithEvents DataLog As System.Windows.Forms.TabPage
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents CboDataLogRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ClearLoggedData As System.Windows.Forms.Button
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonReadLog As System.Windows.Forms.Button
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents ResetCal As System.Windows.Forms.Button
    Friend WithEvents LoadCal As System.Windows.Forms.Button
    Friend WithEvents SaveCal As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents lbl_raw_TC_mV As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents lbl_raw_sw As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents lbl_raw_ohms As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents lbl_raw_mV As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset0_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents EditorGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataSet1 As System.Data.DataSet
    ''' <summary>
    ''' Windows.Forms timers raise Tick on the UI thread. Their handlers may touch controls
    ''' directly, but a slow handler freezes the form and delays the other timers.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ReadRefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents DataSet2 As System.Data.DataSet
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadVALNOTRA310X As System.Windows.Forms.RadioButton
    Friend WithEvents RadVALNOTRA210X As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblOhmsNote As System.Windows.Forms.Label
    Friend WithEvents lblSlidewireWarning As System.Windows.Forms.Label
    Friend WithEvents CheckBoxNamur43 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' ULong cannot hold a negative value. A difference taken the wrong way round, with the
    ''' last-used count larger than the current one, falls outside the type rather than giving a
    ''' negative count.
    ''' </summary>
    Dim minutes_elapsed As ULong
    ''' <summary>
    ''' At class level Dim means Private. These Booleans start False until set, so the form begins
    ''' with no connection, preview or edit flag raised.
    ''' </summary>
    Dim connection, preview, edit, offset, edit_sensor As Boolean
    Dim my_filename, filename As String
    Dim logTimer As Integer
    Dim logRate As Integer
    Dim my_time, my_date As String
    Dim Lin_Type As Byte

    Public PresentTab As Byte
    Public setup As Boolean
    ''' <summary>
    ''' Byte limits cap these counts at 255, and each is 0 until assigned.
    ''' </summary>
    Public max_segments, max_poly_coefficients, max_X_Y_coefficients As Byte

    ''' <summary>
    ''' This is typed Object, so members reached through it are bound at run time. A misspelled or
    ''' missing member compiles and only fails when the call runs.
    ''' </summary>
    Dim CallingForm As Object
    ''' <summary>
    ''' Array fields declared without bounds stay Nothing until ReDim or an assignment gives them
    ''' storage. Reading Length or an element before that throws NullReferenceException, so every
    ''' array below needs the same check or an allocation first.
    ''' </summary>
    Dim mlabel() As Label
    Dim Operating_time_from_manufacture As String
    Dim Operating_time As String
    Dim ConnectedTodevice As Boolean

    ''' <summary>
    ''' These Strings start as Nothing. VB's &amp; operator treats Nothing as empty text, but
    ''' calling a String method such as Length or Trim on one first throws NullReferenceException.
    ''' </summary>
    Dim Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10, temp_srt As String
    Dim itm As ListViewItem
    Dim PV_units As String
    Dim SV_units As String
    Dim TV_units As String
    Dim temperature_mode As Boolean
    Dim device_status As Byte
    Dim profile_input_Units As String
    Dim user_in_low As Decimal
    Dim user_in_high As Decimal
    Dim user_out_low As Decimal
    Dim user_out_high As Decimal
    Dim title As String


    Dim chart_log_No As Integer
    Dim sensor_rangeText As String

    Dim process_mode As Byte
    Dim possibleDisconnect As Boolean
    Dim intResponse As String
    ''' <summary>
    ''' As a Byte this holds only 0 to 255. Storing a value outside that range through a VB
    ''' conversion raises OverflowException instead of wrapping.
    ''' </summary>
    Dim ret As Byte
    Dim trueProduct As Boolean
    ''' <summary>
    ''' As Object, a numeric value stored here is boxed, and operations on it are late bound at run
    ''' time.
    ''' </summary>
    Dim Readivalue As Object
    Dim writeicon As Boolean
    Dim readicon As Boolean
    Dim sync As Boolean
    ''' <summary>
    ''' This field stays Nothing until a wizard instance is assigned.
    ''' </summary>
    Dim oForm As VALNOTRA310ConnectionWizard

    'HART_PROFILE_CONFIG.config_input_byte index
    Private Enum HART_PROFILE
        E_PROFILE_SEGMENTS = 2
    End Enum
    'TX_CONFIG.config_input_byte index
    Private Enum GLOBAL_CONFIG
        E_TV_INPUT_TYPE = 3
    End Enum
End Class
