Option Explicit On
Option Strict On

Imports Microsoft.Win32
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Linq
Imports System.Xml.Linq

Partial Public Class DM645LP
    Inherits System.Windows.Forms.Form


#Region "Windows Component Refernces Etc.."

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM645LP))
        Me.statusStripConnectionStatus = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolStripStatusConnectionLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusSoftwareVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusDeviceLinked = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLinked = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.ButtonCal20mA = New System.Windows.Forms.Button()
        Me.ButtonCal4mA = New System.Windows.Forms.Button()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Cal_float_1 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Cal_float_0 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CboFilter = New System.Windows.Forms.ComboBox()
        Me.PanelCustomUnits = New System.Windows.Forms.Panel()
        Me.TextBoxCustomUnits = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PanelStringUnits = New System.Windows.Forms.Panel()
        Me.CBOStringUnits = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PanelFixedUnits = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CBOSelectFixedUnits = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.CboMathsFunction = New System.Windows.Forms.ComboBox()
        Me.labelWriteReply = New System.Windows.Forms.Label()
        Me.ButtonwriteData = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CBOSelectUnits = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ProfileOutHi = New System.Windows.Forms.NumericUpDown()
        Me.ProfileOutLo = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DisplayRange = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboDecimalPlaces = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.mA_reading = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Display_PV = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripWarning = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ReadFilter = New System.Windows.Forms.Label()
        Me.PanelReadCustomUnits = New System.Windows.Forms.Panel()
        Me.ReadCustomUnits = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PanelReadStringUnits = New System.Windows.Forms.Panel()
        Me.ReadStringUnits = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ReadMathsFunction = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ButtonUpdatWritePanel = New System.Windows.Forms.Button()
        Me.ReadUnits = New System.Windows.Forms.Label()
        Me.ReadHighRange = New System.Windows.Forms.Label()
        Me.ReadLowRange = New System.Windows.Forms.Label()
        Me.ReadDP = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PanelReadFixedUnits = New System.Windows.Forms.Panel()
        Me.ReadFixedUnits = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.statusStripConnectionStatus.SuspendLayout()
        Me.PanelCal.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelCustomUnits.SuspendLayout()
        Me.PanelStringUnits.SuspendLayout()
        Me.PanelFixedUnits.SuspendLayout()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelReadCustomUnits.SuspendLayout()
        Me.PanelReadStringUnits.SuspendLayout()
        Me.PanelReadFixedUnits.SuspendLayout()
        Me.SuspendLayout()
        '
        'statusStripConnectionStatus
        '
        Me.statusStripConnectionStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.statusStripConnectionStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.toolStripStatusConnectionLabel, Me.ToolStripStatusLabel2, Me.ToolStripStatusSoftwareVersion, Me.ToolStripStatusDeviceLinked, Me.ToolStripStatusLinked})
        Me.statusStripConnectionStatus.Location = New System.Drawing.Point(0, 451)
        Me.statusStripConnectionStatus.Name = "statusStripConnectionStatus"
        Me.statusStripConnectionStatus.Size = New System.Drawing.Size(835, 25)
        Me.statusStripConnectionStatus.TabIndex = 20
        Me.statusStripConnectionStatus.Text = "statusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(58, 20)
        Me.ToolStripStatusLabel1.Text = "Comms"
        '
        'toolStripStatusConnectionLabel
        '
        Me.toolStripStatusConnectionLabel.ActiveLinkColor = System.Drawing.Color.White
        Me.toolStripStatusConnectionLabel.BackColor = System.Drawing.Color.White
        Me.toolStripStatusConnectionLabel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.toolStripStatusConnectionLabel.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.toolStripStatusConnectionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.toolStripStatusConnectionLabel.Name = "toolStripStatusConnectionLabel"
        Me.toolStripStatusConnectionLabel.Size = New System.Drawing.Size(95, 20)
        Me.toolStripStatusConnectionLabel.Text = "Disconnected"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(99, 20)
        Me.ToolStripStatusLabel2.Text = "Reader FwVer"
        '
        'ToolStripStatusSoftwareVersion
        '
        Me.ToolStripStatusSoftwareVersion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusSoftwareVersion.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusSoftwareVersion.Name = "ToolStripStatusSoftwareVersion"
        Me.ToolStripStatusSoftwareVersion.Size = New System.Drawing.Size(33, 20)
        Me.ToolStripStatusSoftwareVersion.Text = "???"
        '
        'ToolStripStatusDeviceLinked
        '
        Me.ToolStripStatusDeviceLinked.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStripStatusDeviceLinked.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusDeviceLinked.Name = "ToolStripStatusDeviceLinked"
        Me.ToolStripStatusDeviceLinked.Size = New System.Drawing.Size(58, 20)
        Me.ToolStripStatusDeviceLinked.Text = "Device "
        '
        'ToolStripStatusLinked
        '
        Me.ToolStripStatusLinked.ActiveLinkColor = System.Drawing.Color.White
        Me.ToolStripStatusLinked.BackColor = System.Drawing.Color.White
        Me.ToolStripStatusLinked.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ToolStripStatusLinked.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLinked.Name = "ToolStripStatusLinked"
        Me.ToolStripStatusLinked.Size = New System.Drawing.Size(76, 20)
        Me.ToolStripStatusLinked.Text = "No Device"
        '
        'PanelCal
        '
        Me.PanelCal.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelCal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Controls.Add(Me.ButtonCal20mA)
        Me.PanelCal.Controls.Add(Me.ButtonCal4mA)
        Me.PanelCal.Controls.Add(Me.Label48)
        Me.PanelCal.Controls.Add(Me.Cal_float_1)
        Me.PanelCal.Controls.Add(Me.Label45)
        Me.PanelCal.Controls.Add(Me.Cal_float_0)
        Me.PanelCal.Controls.Add(Me.Label46)
        Me.PanelCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCal.Location = New System.Drawing.Point(3, 401)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(828, 46)
        Me.PanelCal.TabIndex = 21
        '
        'ButtonCal20mA
        '
        Me.ButtonCal20mA.AutoSize = True
        Me.ButtonCal20mA.BackColor = System.Drawing.Color.Plum
        Me.ButtonCal20mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal20mA.Location = New System.Drawing.Point(594, 9)
        Me.ButtonCal20mA.Name = "ButtonCal20mA"
        Me.ButtonCal20mA.Size = New System.Drawing.Size(112, 28)
        Me.ButtonCal20mA.TabIndex = 416
        Me.ButtonCal20mA.Text = "Cal @ 20mA"
        Me.ButtonCal20mA.UseVisualStyleBackColor = False
        '
        'ButtonCal4mA
        '
        Me.ButtonCal4mA.AutoSize = True
        Me.ButtonCal4mA.BackColor = System.Drawing.Color.Thistle
        Me.ButtonCal4mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal4mA.Location = New System.Drawing.Point(260, 9)
        Me.ButtonCal4mA.Name = "ButtonCal4mA"
        Me.ButtonCal4mA.Size = New System.Drawing.Size(112, 28)
        Me.ButtonCal4mA.TabIndex = 415
        Me.ButtonCal4mA.Text = "Cal @ 4mA"
        Me.ButtonCal4mA.UseVisualStyleBackColor = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(7, 7)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(95, 20)
        Me.Label48.TabIndex = 124
        Me.Label48.Text = "Calibration"
        '
        'Cal_float_1
        '
        Me.Cal_float_1.BackColor = System.Drawing.Color.Gainsboro
        Me.Cal_float_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Cal_float_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Cal_float_1.Location = New System.Drawing.Point(481, 11)
        Me.Cal_float_1.Name = "Cal_float_1"
        Me.Cal_float_1.Size = New System.Drawing.Size(97, 24)
        Me.Cal_float_1.TabIndex = 110
        Me.Cal_float_1.Text = "*****"
        Me.Cal_float_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(412, 15)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(45, 16)
        Me.Label45.TabIndex = 109
        Me.Label45.Text = "20 mA"
        '
        'Cal_float_0
        '
        Me.Cal_float_0.BackColor = System.Drawing.Color.Gainsboro
        Me.Cal_float_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Cal_float_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Cal_float_0.Location = New System.Drawing.Point(154, 11)
        Me.Cal_float_0.Name = "Cal_float_0"
        Me.Cal_float_0.Size = New System.Drawing.Size(89, 24)
        Me.Cal_float_0.TabIndex = 108
        Me.Cal_float_0.Text = "*****"
        Me.Cal_float_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(110, 15)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(38, 16)
        Me.Label46.TabIndex = 107
        Me.Label46.Text = "4 mA"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CboFilter)
        Me.Panel1.Controls.Add(Me.PanelCustomUnits)
        Me.Panel1.Controls.Add(Me.PanelStringUnits)
        Me.Panel1.Controls.Add(Me.PanelFixedUnits)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.CboMathsFunction)
        Me.Panel1.Controls.Add(Me.labelWriteReply)
        Me.Panel1.Controls.Add(Me.ButtonwriteData)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.CBOSelectUnits)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.ProfileOutHi)
        Me.Panel1.Controls.Add(Me.ProfileOutLo)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.DisplayRange)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.cboDecimalPlaces)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(331, 27)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(356, 369)
        Me.Panel1.TabIndex = 197
        '
        'CboFilter
        '
        Me.CboFilter.AutoCompleteCustomSource.AddRange(New String() {"Off", "2 S", "10S"})
        Me.CboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboFilter.FormattingEnabled = True
        Me.CboFilter.Items.AddRange(New Object() {"Off", "2 S", "10 S"})
        Me.CboFilter.Location = New System.Drawing.Point(117, 59)
        Me.CboFilter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CboFilter.Name = "CboFilter"
        Me.CboFilter.Size = New System.Drawing.Size(96, 26)
        Me.CboFilter.TabIndex = 419
        '
        'PanelCustomUnits
        '
        Me.PanelCustomUnits.Controls.Add(Me.TextBoxCustomUnits)
        Me.PanelCustomUnits.Controls.Add(Me.Label16)
        Me.PanelCustomUnits.Location = New System.Drawing.Point(225, 92)
        Me.PanelCustomUnits.Name = "PanelCustomUnits"
        Me.PanelCustomUnits.Size = New System.Drawing.Size(110, 66)
        Me.PanelCustomUnits.TabIndex = 400
        '
        'TextBoxCustomUnits
        '
        Me.TextBoxCustomUnits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCustomUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.TextBoxCustomUnits.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxCustomUnits.Location = New System.Drawing.Point(6, 27)
        Me.TextBoxCustomUnits.MaxLength = 6
        Me.TextBoxCustomUnits.Name = "TextBoxCustomUnits"
        Me.TextBoxCustomUnits.Size = New System.Drawing.Size(99, 24)
        Me.TextBoxCustomUnits.TabIndex = 399
        Me.TextBoxCustomUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(3, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 16)
        Me.Label16.TabIndex = 398
        Me.Label16.Text = "Custom"
        '
        'PanelStringUnits
        '
        Me.PanelStringUnits.Controls.Add(Me.CBOStringUnits)
        Me.PanelStringUnits.Controls.Add(Me.Label15)
        Me.PanelStringUnits.Location = New System.Drawing.Point(103, 92)
        Me.PanelStringUnits.Name = "PanelStringUnits"
        Me.PanelStringUnits.Size = New System.Drawing.Size(115, 63)
        Me.PanelStringUnits.TabIndex = 399
        '
        'CBOStringUnits
        '
        Me.CBOStringUnits.AutoCompleteCustomSource.AddRange(New String() {"Temperature (00000.0)", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.CBOStringUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBOStringUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBOStringUnits.FormattingEnabled = True
        Me.CBOStringUnits.Items.AddRange(New Object() {"PSI", "BAR", "mBAR", "INH2", "INHG", "mmH2O", "mmHG", "Pa", "KPa", "torr", "ATM", "GAL/s", "GAL/m", "GAL/h", "L/min", "L/sec", "L/hr", "mA", "A", "mm", "cm", "M", "in", "ft", "LUX"})
        Me.CBOStringUnits.Location = New System.Drawing.Point(6, 27)
        Me.CBOStringUnits.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBOStringUnits.Name = "CBOStringUnits"
        Me.CBOStringUnits.Size = New System.Drawing.Size(99, 26)
        Me.CBOStringUnits.TabIndex = 397
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(3, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 16)
        Me.Label15.TabIndex = 398
        Me.Label15.Text = "String"
        '
        'PanelFixedUnits
        '
        Me.PanelFixedUnits.Controls.Add(Me.Label14)
        Me.PanelFixedUnits.Controls.Add(Me.CBOSelectFixedUnits)
        Me.PanelFixedUnits.Location = New System.Drawing.Point(12, 92)
        Me.PanelFixedUnits.Name = "PanelFixedUnits"
        Me.PanelFixedUnits.Size = New System.Drawing.Size(85, 63)
        Me.PanelFixedUnits.TabIndex = 398
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(3, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 16)
        Me.Label14.TabIndex = 398
        Me.Label14.Text = "Fixed"
        '
        'CBOSelectFixedUnits
        '
        Me.CBOSelectFixedUnits.AutoCompleteCustomSource.AddRange(New String() {"Temperature (00000.0)", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.CBOSelectFixedUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBOSelectFixedUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBOSelectFixedUnits.FormattingEnabled = True
        Me.CBOSelectFixedUnits.Items.AddRange(New Object() {"°C", "°F", "°R", "K", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "%"})
        Me.CBOSelectFixedUnits.Location = New System.Drawing.Point(6, 27)
        Me.CBOSelectFixedUnits.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBOSelectFixedUnits.Name = "CBOSelectFixedUnits"
        Me.CBOSelectFixedUnits.Size = New System.Drawing.Size(64, 26)
        Me.CBOSelectFixedUnits.TabIndex = 397
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(131, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 16)
        Me.Label2.TabIndex = 418
        Me.Label2.Text = "2. Set filter"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(13, 37)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(83, 16)
        Me.Label30.TabIndex = 417
        Me.Label30.Text = "1. Set Maths "
        '
        'CboMathsFunction
        '
        Me.CboMathsFunction.AutoCompleteCustomSource.AddRange(New String() {"Temperature (00000.0)", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.CboMathsFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMathsFunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboMathsFunction.FormattingEnabled = True
        Me.CboMathsFunction.Items.AddRange(New Object() {"Off", "^(1/2)", "^(1/3)", "^(3/2)", "^(5/2)", "^2", "^3"})
        Me.CboMathsFunction.Location = New System.Drawing.Point(15, 60)
        Me.CboMathsFunction.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CboMathsFunction.Name = "CboMathsFunction"
        Me.CboMathsFunction.Size = New System.Drawing.Size(82, 26)
        Me.CboMathsFunction.TabIndex = 416
        '
        'labelWriteReply
        '
        Me.labelWriteReply.BackColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Me.labelWriteReply.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelWriteReply.ForeColor = System.Drawing.Color.Blue
        Me.labelWriteReply.Location = New System.Drawing.Point(19, 332)
        Me.labelWriteReply.Name = "labelWriteReply"
        Me.labelWriteReply.Size = New System.Drawing.Size(289, 26)
        Me.labelWriteReply.TabIndex = 415
        '
        'ButtonwriteData
        '
        Me.ButtonwriteData.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonwriteData.Location = New System.Drawing.Point(15, 306)
        Me.ButtonwriteData.Name = "ButtonwriteData"
        Me.ButtonwriteData.Size = New System.Drawing.Size(201, 23)
        Me.ButtonwriteData.TabIndex = 414
        Me.ButtonwriteData.Text = "Send to Write Device >>>"
        Me.ButtonwriteData.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(14, 1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(185, 20)
        Me.Label17.TabIndex = 408
        Me.Label17.Text = "Configuration to Write"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 20)
        Me.Label5.TabIndex = 407
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(226, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 16)
        Me.Label9.TabIndex = 397
        Me.Label9.Text = "3. Select  Units"
        '
        'CBOSelectUnits
        '
        Me.CBOSelectUnits.AutoCompleteCustomSource.AddRange(New String() {"Temperature (00000.0)", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.CBOSelectUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBOSelectUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBOSelectUnits.FormattingEnabled = True
        Me.CBOSelectUnits.Items.AddRange(New Object() {"Fixed", "String", "Custom", "Off"})
        Me.CBOSelectUnits.Location = New System.Drawing.Point(229, 59)
        Me.CBOSelectUnits.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CBOSelectUnits.Name = "CBOSelectUnits"
        Me.CBOSelectUnits.Size = New System.Drawing.Size(98, 26)
        Me.CBOSelectUnits.TabIndex = 396
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(161, 272)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 16)
        Me.Label10.TabIndex = 392
        Me.Label10.Text = "To"
        '
        'ProfileOutHi
        '
        Me.ProfileOutHi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutHi.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutHi.ForeColor = System.Drawing.Color.Black
        Me.ProfileOutHi.Location = New System.Drawing.Point(221, 268)
        Me.ProfileOutHi.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.ProfileOutHi.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.ProfileOutHi.Name = "ProfileOutHi"
        Me.ProfileOutHi.Size = New System.Drawing.Size(116, 24)
        Me.ProfileOutHi.TabIndex = 395
        Me.ProfileOutHi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileOutHi.Value = New Decimal(New Integer() {900000, 0, 0, 0})
        '
        'ProfileOutLo
        '
        Me.ProfileOutLo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutLo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutLo.ForeColor = System.Drawing.Color.Black
        Me.ProfileOutLo.Location = New System.Drawing.Point(13, 268)
        Me.ProfileOutLo.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.ProfileOutLo.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.ProfileOutLo.Name = "ProfileOutLo"
        Me.ProfileOutLo.Size = New System.Drawing.Size(116, 24)
        Me.ProfileOutLo.TabIndex = 394
        Me.ProfileOutLo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileOutLo.Value = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(12, 248)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(137, 16)
        Me.Label12.TabIndex = 393
        Me.Label12.Text = "5. Set Display Range "
        '
        'DisplayRange
        '
        Me.DisplayRange.AutoSize = True
        Me.DisplayRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayRange.ForeColor = System.Drawing.Color.Blue
        Me.DisplayRange.Location = New System.Drawing.Point(12, 224)
        Me.DisplayRange.Name = "DisplayRange"
        Me.DisplayRange.Size = New System.Drawing.Size(238, 16)
        Me.DisplayRange.TabIndex = 391
        Me.DisplayRange.Text = "Display Full Range (-999999 to 999999)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(16, 158)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(66, 16)
        Me.Label25.TabIndex = 390
        Me.Label25.Text = "4. Set D P"
        '
        'cboDecimalPlaces
        '
        Me.cboDecimalPlaces.AutoCompleteCustomSource.AddRange(New String() {"Temperature (00000.0)", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.cboDecimalPlaces.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDecimalPlaces.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDecimalPlaces.FormattingEnabled = True
        Me.cboDecimalPlaces.Items.AddRange(New Object() {"000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.cboDecimalPlaces.Location = New System.Drawing.Point(16, 183)
        Me.cboDecimalPlaces.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboDecimalPlaces.Name = "cboDecimalPlaces"
        Me.cboDecimalPlaces.Size = New System.Drawing.Size(110, 26)
        Me.cboDecimalPlaces.TabIndex = 389
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.mA_reading)
        Me.Panel3.Controls.Add(Me.Label60)
        Me.Panel3.Controls.Add(Me.Display_PV)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.Location = New System.Drawing.Point(693, 27)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(138, 369)
        Me.Panel3.TabIndex = 196
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 25)
        Me.Label3.TabIndex = 408
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 16)
        Me.Label7.TabIndex = 407
        Me.Label7.Text = "Display :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 20)
        Me.Label8.TabIndex = 406
        Me.Label8.Text = "Process"
        '
        'mA_reading
        '
        Me.mA_reading.BackColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Me.mA_reading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mA_reading.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.mA_reading.ForeColor = System.Drawing.Color.Black
        Me.mA_reading.Location = New System.Drawing.Point(11, 49)
        Me.mA_reading.Name = "mA_reading"
        Me.mA_reading.Size = New System.Drawing.Size(117, 25)
        Me.mA_reading.TabIndex = 405
        Me.mA_reading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(8, 33)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(31, 16)
        Me.Label60.TabIndex = 404
        Me.Label60.Text = "mA "
        '
        'Display_PV
        '
        Me.Display_PV.BackColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Me.Display_PV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Display_PV.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Display_PV.ForeColor = System.Drawing.Color.Black
        Me.Display_PV.Location = New System.Drawing.Point(12, 125)
        Me.Display_PV.Name = "Display_PV"
        Me.Display_PV.Size = New System.Drawing.Size(117, 25)
        Me.Display_PV.TabIndex = 153
        Me.Display_PV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 16)
        Me.Label4.TabIndex = 152
        Me.Label4.Text = "Math corrected mA :"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButtonWrite, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripButton1WorkingLoad, Me.ToolStripWarning, Me.ToolStripSeparator5, Me.Help, Me.ToolStripSeparator4, Me.Calibration, Me.ToolStripButtonFileSave, Me.ToolStripButtonFileLoad})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(835, 25)
        Me.ToolStrip1.TabIndex = 198
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Home Button" & vbCrLf & vbCrLf & "Return to welcome screen." & vbCrLf
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & vbCrLf & vbCrLf & "Send configuration to device." & vbCrLf
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & vbCrLf & vbCrLf & "Retrieve configuration from device." & vbCrLf
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'READPROCESS
        '
        Me.READPROCESS.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.READPROCESS.Enabled = False
        Me.READPROCESS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Size = New System.Drawing.Size(23, 22)
        Me.READPROCESS.ToolTipText = "Read data" & vbCrLf & vbCrLf & "Read process data from device."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1WorkingSave
        '
        Me.ToolStripButton1WorkingSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & vbCrLf & vbCrLf & "Temporarily save the configuration."
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & vbCrLf & vbCrLf & "Load temporarily saved configuration."
        '
        'ToolStripWarning
        '
        Me.ToolStripWarning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.ToolStripWarning.BackColor = System.Drawing.Color.Red
        Me.ToolStripWarning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripWarning.ForeColor = System.Drawing.Color.Red
        Me.ToolStripWarning.ImageTransparentColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.ToolStripWarning.Name = "ToolStripWarning"
        Me.ToolStripWarning.Size = New System.Drawing.Size(0, 22)
        Me.ToolStripWarning.ToolTipText = "Sync device" & vbCrLf & vbCrLf & "The device is out of sync."
        Me.ToolStripWarning.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'Help
        '
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(13, 22)
        Me.Help.Text = "ToolStripDropDownButton1"
        Me.Help.ToolTipText = "Help" & vbCrLf & vbCrLf & "Opens a PDF document which contains the instructions."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'Calibration
        '
        Me.Calibration.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Calibration.Image = CType(resources.GetObject("Calibration.Image"), System.Drawing.Image)
        Me.Calibration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Calibration.Name = "Calibration"
        Me.Calibration.Size = New System.Drawing.Size(48, 22)
        Me.Calibration.Text = "CAL"
        '
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & vbCrLf & vbCrLf & "Save the current configuration to a file."
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & vbCrLf & vbCrLf & "Load a configuration file into the editor."
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.ReadFilter)
        Me.Panel2.Controls.Add(Me.PanelReadCustomUnits)
        Me.Panel2.Controls.Add(Me.PanelReadStringUnits)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.ReadMathsFunction)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.ButtonUpdatWritePanel)
        Me.Panel2.Controls.Add(Me.ReadUnits)
        Me.Panel2.Controls.Add(Me.ReadHighRange)
        Me.Panel2.Controls.Add(Me.ReadLowRange)
        Me.Panel2.Controls.Add(Me.ReadDP)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.PanelReadFixedUnits)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Panel2.Location = New System.Drawing.Point(3, 27)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(322, 369)
        Me.Panel2.TabIndex = 199
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(138, 272)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 419
        Me.Label6.Text = "To"
        '
        'ReadFilter
        '
        Me.ReadFilter.BackColor = System.Drawing.Color.AliceBlue
        Me.ReadFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ReadFilter.ForeColor = System.Drawing.Color.Blue
        Me.ReadFilter.Location = New System.Drawing.Point(113, 60)
        Me.ReadFilter.Name = "ReadFilter"
        Me.ReadFilter.Size = New System.Drawing.Size(90, 25)
        Me.ReadFilter.TabIndex = 418
        Me.ReadFilter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelReadCustomUnits
        '
        Me.PanelReadCustomUnits.Controls.Add(Me.ReadCustomUnits)
        Me.PanelReadCustomUnits.Controls.Add(Me.Label21)
        Me.PanelReadCustomUnits.Location = New System.Drawing.Point(214, 95)
        Me.PanelReadCustomUnits.Name = "PanelReadCustomUnits"
        Me.PanelReadCustomUnits.Size = New System.Drawing.Size(101, 60)
        Me.PanelReadCustomUnits.TabIndex = 400
        '
        'ReadCustomUnits
        '
        Me.ReadCustomUnits.BackColor = System.Drawing.Color.AliceBlue
        Me.ReadCustomUnits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadCustomUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ReadCustomUnits.ForeColor = System.Drawing.Color.Blue
        Me.ReadCustomUnits.Location = New System.Drawing.Point(3, 23)
        Me.ReadCustomUnits.Name = "ReadCustomUnits"
        Me.ReadCustomUnits.Size = New System.Drawing.Size(90, 25)
        Me.ReadCustomUnits.TabIndex = 414
        Me.ReadCustomUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(25, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 16)
        Me.Label21.TabIndex = 398
        Me.Label21.Text = "Custom"
        '
        'PanelReadStringUnits
        '
        Me.PanelReadStringUnits.Controls.Add(Me.ReadStringUnits)
        Me.PanelReadStringUnits.Controls.Add(Me.Label20)
        Me.PanelReadStringUnits.Location = New System.Drawing.Point(96, 95)
        Me.PanelReadStringUnits.Name = "PanelReadStringUnits"
        Me.PanelReadStringUnits.Size = New System.Drawing.Size(112, 60)
        Me.PanelReadStringUnits.TabIndex = 399
        '
        'ReadStringUnits
        '
        Me.ReadStringUnits.BackColor = System.Drawing.Color.AliceBlue
        Me.ReadStringUnits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadStringUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ReadStringUnits.ForeColor = System.Drawing.Color.Blue
        Me.ReadStringUnits.Location = New System.Drawing.Point(15, 23)
        Me.ReadStringUnits.Name = "ReadStringUnits"
        Me.ReadStringUnits.Size = New System.Drawing.Size(90, 25)
        Me.ReadStringUnits.TabIndex = 413
        Me.ReadStringUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(45, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 16)
        Me.Label20.TabIndex = 398
        Me.Label20.Text = "String"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(141, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 16)
        Me.Label1.TabIndex = 416
        Me.Label1.Text = "Filter"
        '
        'ReadMathsFunction
        '
        Me.ReadMathsFunction.BackColor = System.Drawing.Color.AliceBlue
        Me.ReadMathsFunction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadMathsFunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ReadMathsFunction.ForeColor = System.Drawing.Color.Blue
        Me.ReadMathsFunction.Location = New System.Drawing.Point(11, 60)
        Me.ReadMathsFunction.Name = "ReadMathsFunction"
        Me.ReadMathsFunction.Size = New System.Drawing.Size(89, 25)
        Me.ReadMathsFunction.TabIndex = 415
        Me.ReadMathsFunction.Text = "^(1/2)"
        Me.ReadMathsFunction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(10, 37)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(97, 16)
        Me.Label29.TabIndex = 414
        Me.Label29.Text = "Maths Function"
        '
        'ButtonUpdatWritePanel
        '
        Me.ButtonUpdatWritePanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUpdatWritePanel.Location = New System.Drawing.Point(103, 306)
        Me.ButtonUpdatWritePanel.Name = "ButtonUpdatWritePanel"
        Me.ButtonUpdatWritePanel.Size = New System.Drawing.Size(201, 23)
        Me.ButtonUpdatWritePanel.TabIndex = 413
        Me.ButtonUpdatWritePanel.Text = "Send to Write Panel >>>"
        Me.ButtonUpdatWritePanel.UseVisualStyleBackColor = True
        '
        'ReadUnits
        '
        Me.ReadUnits.BackColor = System.Drawing.Color.AliceBlue
        Me.ReadUnits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ReadUnits.ForeColor = System.Drawing.Color.Blue
        Me.ReadUnits.Location = New System.Drawing.Point(214, 61)
        Me.ReadUnits.Name = "ReadUnits"
        Me.ReadUnits.Size = New System.Drawing.Size(90, 25)
        Me.ReadUnits.TabIndex = 412
        Me.ReadUnits.Text = "String"
        Me.ReadUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ReadHighRange
        '
        Me.ReadHighRange.BackColor = System.Drawing.Color.AliceBlue
        Me.ReadHighRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadHighRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ReadHighRange.ForeColor = System.Drawing.Color.Blue
        Me.ReadHighRange.Location = New System.Drawing.Point(181, 267)
        Me.ReadHighRange.Name = "ReadHighRange"
        Me.ReadHighRange.Size = New System.Drawing.Size(117, 25)
        Me.ReadHighRange.TabIndex = 411
        Me.ReadHighRange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ReadLowRange
        '
        Me.ReadLowRange.BackColor = System.Drawing.Color.AliceBlue
        Me.ReadLowRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadLowRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ReadLowRange.ForeColor = System.Drawing.Color.Blue
        Me.ReadLowRange.Location = New System.Drawing.Point(8, 267)
        Me.ReadLowRange.Name = "ReadLowRange"
        Me.ReadLowRange.Size = New System.Drawing.Size(117, 25)
        Me.ReadLowRange.TabIndex = 410
        Me.ReadLowRange.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ReadDP
        '
        Me.ReadDP.BackColor = System.Drawing.Color.AliceBlue
        Me.ReadDP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadDP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ReadDP.ForeColor = System.Drawing.Color.Blue
        Me.ReadDP.Location = New System.Drawing.Point(17, 184)
        Me.ReadDP.Name = "ReadDP"
        Me.ReadDP.Size = New System.Drawing.Size(90, 25)
        Me.ReadDP.TabIndex = 409
        Me.ReadDP.Text = "0.00000"
        Me.ReadDP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(122, 20)
        Me.Label18.TabIndex = 408
        Me.Label18.Text = " Configuration"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(0, 20)
        Me.Label19.TabIndex = 407
        '
        'PanelReadFixedUnits
        '
        Me.PanelReadFixedUnits.Controls.Add(Me.ReadFixedUnits)
        Me.PanelReadFixedUnits.Controls.Add(Me.Label22)
        Me.PanelReadFixedUnits.Location = New System.Drawing.Point(11, 95)
        Me.PanelReadFixedUnits.Name = "PanelReadFixedUnits"
        Me.PanelReadFixedUnits.Size = New System.Drawing.Size(79, 55)
        Me.PanelReadFixedUnits.TabIndex = 398
        '
        'ReadFixedUnits
        '
        Me.ReadFixedUnits.BackColor = System.Drawing.Color.AliceBlue
        Me.ReadFixedUnits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadFixedUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ReadFixedUnits.ForeColor = System.Drawing.Color.Blue
        Me.ReadFixedUnits.Location = New System.Drawing.Point(5, 23)
        Me.ReadFixedUnits.Name = "ReadFixedUnits"
        Me.ReadFixedUnits.Size = New System.Drawing.Size(62, 25)
        Me.ReadFixedUnits.TabIndex = 413
        Me.ReadFixedUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(17, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 16)
        Me.Label22.TabIndex = 398
        Me.Label22.Text = "Fixed"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(236, 37)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(38, 16)
        Me.Label23.TabIndex = 397
        Me.Label23.Text = "Units"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(108, 64)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(0, 16)
        Me.Label24.TabIndex = 392
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(7, 248)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(98, 16)
        Me.Label26.TabIndex = 393
        Me.Label26.Text = "Display Range"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(5, 224)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(238, 16)
        Me.Label27.TabIndex = 391
        Me.Label27.Text = "Display Full Range (-999999 to 999999)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(11, 158)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 16)
        Me.Label28.TabIndex = 390
        Me.Label28.Text = "Decimal Place"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ExitCal.Location = New System.Drawing.Point(736, 11)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(82, 22)
        Me.ExitCal.TabIndex = 417
        Me.ExitCal.Text = "EXIT CAL"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'DM645LP
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(835, 476)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.statusStripConnectionStatus)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "DM645LP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DM645LP"
        Me.statusStripConnectionStatus.ResumeLayout(False)
        Me.statusStripConnectionStatus.PerformLayout()
        Me.PanelCal.ResumeLayout(False)
        Me.PanelCal.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelCustomUnits.ResumeLayout(False)
        Me.PanelCustomUnits.PerformLayout()
        Me.PanelStringUnits.ResumeLayout(False)
        Me.PanelStringUnits.PerformLayout()
        Me.PanelFixedUnits.ResumeLayout(False)
        Me.PanelFixedUnits.PerformLayout()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelReadCustomUnits.ResumeLayout(False)
        Me.PanelReadCustomUnits.PerformLayout()
        Me.PanelReadStringUnits.ResumeLayout(False)
        Me.PanelReadStringUnits.PerformLayout()
        Me.PanelReadFixedUnits.ResumeLayout(False)
        Me.PanelReadFixedUnits.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
