Partial Class Welcome
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Welcome))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FIELD = New System.Windows.Forms.ToolStripMenuItem()
        Me.FIELD_INHEAD = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA106P = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA206P = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA206TC = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA206TH = New System.Windows.Forms.ToolStripMenuItem()
        Me.TTR200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TEMPERATUREToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PROCESSToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TTC200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TEMPERATUREToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PROCESSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TTR200V = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA210310ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA210ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA310ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA210310XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA210XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA310XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FIELD_HEAD = New System.Windows.Forms.ToolStripMenuItem()
        Me.HTR200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemperatureToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PROCESSToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HTR200V = New System.Windows.Forms.ToolStripMenuItem()
        Me.TEMPERTUREToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PROCESSToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HTR200TC = New System.Windows.Forms.ToolStripMenuItem()
        Me.FIELD_DISPLAY = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM650 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM650TM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM650HM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM650PM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM650VI = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM650LP = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM650LC = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM650RT = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM670 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM670TM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM670HM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM670PM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM670VI = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM670LP = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM670LC = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA710_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA320ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FIELD_PROBES = New System.Windows.Forms.ToolStripMenuItem()
        Me.PT100Probe = New System.Windows.Forms.ToolStripMenuItem()
        Me.PT100ProbeVolts = New System.Windows.Forms.ToolStripMenuItem()
        Me.STA206P = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThermocoupleProbe = New System.Windows.Forms.ToolStripMenuItem()
        Me.FIELD_HUMIDITY = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA160_mA = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA160_V = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA160_M = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA161 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA161DP = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA162 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA162DP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FIELD_TRIPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdditionalProducts = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA203WToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA206CWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DIN = New System.Windows.Forms.ToolStripMenuItem()
        Me.DIN_LOOP = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1400VI = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1603 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1603P = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1603TC = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1603I = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1605 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1605P = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1605TC = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1605TH = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1605W = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1610 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1615ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1636 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1800XR = New System.Windows.Forms.ToolStripMenuItem()
        Me.Temperature_VALNOTRA180xR = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcessVALNOTRA180xR = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1800XTC = New System.Windows.Forms.ToolStripMenuItem()
        Me.TEMPERATURESEM180xTC = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA315ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DIN_SINGLE_POWERED = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1600T = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemperatureConditionerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcessSignalConditionerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1600VI = New System.Windows.Forms.ToolStripMenuItem()
        Me.BasicSetupToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvancedSetupToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1600B = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1600F_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1600F = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1600F_Frequency = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1600FCounter = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1620 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1630 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1633 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1700 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DIN_DUAL_POWERED = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1720 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1720ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1720AdvancedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1750 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1750ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1750AdvancedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DIN_TRIPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1630_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1633_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1636_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1700_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1600F_Menu_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1600F_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1600F_Frequency_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VALNOTRA1600FCounter_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DIN_DISPLAY = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM3XX1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM3XX2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM3XX3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM3XX4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MODBUS = New System.Windows.Forms.ToolStripMenuItem()
        Me.VELNOTRO = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM3600ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserCalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TurnOnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TurnOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Recovery = New System.Windows.Forms.ToolStripMenuItem()
        Me.InstallDriversToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IconTestFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearSystemDefaultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tools = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculatorPVToSignalSignalToPVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemperatureConverterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OhmsLawCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThermocoupleCableSearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RTDCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolumeCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PressureCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.NFC = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM645ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM645LP = New System.Windows.Forms.ToolStripMenuItem()
        Me.DM645TM = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.White
        Me.MenuStrip1.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FIELD, Me.DIN, Me.SettingsToolStripMenuItem, Me.Tools, Me.QuickSelect, Me.NFC})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 108
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FIELD
        '
        Me.FIELD.BackColor = System.Drawing.Color.White
        Me.FIELD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FIELD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FIELD_INHEAD, Me.FIELD_HEAD, Me.FIELD_DISPLAY, Me.FIELD_PROBES, Me.FIELD_HUMIDITY, Me.FIELD_TRIPS, Me.AdditionalProducts})
        Me.FIELD.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FIELD.ForeColor = System.Drawing.Color.Black
        Me.FIELD.Name = "FIELD"
        Me.FIELD.Size = New System.Drawing.Size(112, 20)
        Me.FIELD.Text = "Field Products"
        '
        'FIELD_INHEAD
        '
        Me.FIELD_INHEAD.BackColor = System.Drawing.SystemColors.Control
        Me.FIELD_INHEAD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FIELD_INHEAD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA106P, Me.VALNOTRA206P, Me.VALNOTRA206TC, Me.VALNOTRA206TH, Me.TTR200, Me.TTC200, Me.TTR200V, Me.VALNOTRA210310ToolStripMenuItem, Me.VALNOTRA210310XToolStripMenuItem})
        Me.FIELD_INHEAD.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FIELD_INHEAD.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.FIELD_INHEAD.Name = "FIELD_INHEAD"
        Me.FIELD_INHEAD.Size = New System.Drawing.Size(221, 22)
        Me.FIELD_INHEAD.Text = "In Head Tx"
        '
        'VALNOTRA106P
        '
        Me.VALNOTRA106P.Name = "VALNOTRA106P"
        Me.VALNOTRA106P.Size = New System.Drawing.Size(210, 22)
        Me.VALNOTRA106P.Text = "VALNOTRA106P"
        '
        'VALNOTRA206P
        '
        Me.VALNOTRA206P.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA206P.Name = "VALNOTRA206P"
        Me.VALNOTRA206P.Size = New System.Drawing.Size(210, 22)
        Me.VALNOTRA206P.Text = "VALNOTRA206P"
        Me.VALNOTRA206P.ToolTipText = "Smart PT100 Transmitter - Two wire ( 4 to 20 ) mA output"
        '
        'VALNOTRA206TC
        '
        Me.VALNOTRA206TC.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA206TC.Name = "VALNOTRA206TC"
        Me.VALNOTRA206TC.Size = New System.Drawing.Size(210, 22)
        Me.VALNOTRA206TC.Text = "VALNOTRA206TC"
        Me.VALNOTRA206TC.ToolTipText = "Smart Thermocoupl transmitter - Two wire ( 4 to 20 ) mA Output"
        '
        'VALNOTRA206TH
        '
        Me.VALNOTRA206TH.Name = "VALNOTRA206TH"
        Me.VALNOTRA206TH.Size = New System.Drawing.Size(210, 22)
        Me.VALNOTRA206TH.Text = "VALNOTRA206TH"
        '
        'TTR200
        '
        Me.TTR200.BackColor = System.Drawing.SystemColors.Control
        Me.TTR200.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TEMPERATUREToolStripMenuItem1, Me.PROCESSToolStripMenuItem1})
        Me.TTR200.Name = "TTR200"
        Me.TTR200.Size = New System.Drawing.Size(210, 22)
        Me.TTR200.Text = "TTR200"
        Me.TTR200.ToolTipText = "Smart RTD/Slide wire/Resistance transmitter - Two wire ( 4 to 20 ) mA Output"
        '
        'TEMPERATUREToolStripMenuItem1
        '
        Me.TEMPERATUREToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.TEMPERATUREToolStripMenuItem1.Name = "TEMPERATUREToolStripMenuItem1"
        Me.TEMPERATUREToolStripMenuItem1.Size = New System.Drawing.Size(168, 22)
        Me.TEMPERATUREToolStripMenuItem1.Text = "TEMPERATURE"
        '
        'PROCESSToolStripMenuItem1
        '
        Me.PROCESSToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.PROCESSToolStripMenuItem1.Name = "PROCESSToolStripMenuItem1"
        Me.PROCESSToolStripMenuItem1.Size = New System.Drawing.Size(168, 22)
        Me.PROCESSToolStripMenuItem1.Text = "PROCESS"
        '
        'TTC200
        '
        Me.TTC200.BackColor = System.Drawing.SystemColors.Control
        Me.TTC200.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TEMPERATUREToolStripMenuItem, Me.PROCESSToolStripMenuItem})
        Me.TTC200.Name = "TTC200"
        Me.TTC200.Size = New System.Drawing.Size(210, 22)
        Me.TTC200.Text = "TTC200"
        Me.TTC200.ToolTipText = "Smart Thermocoupl/mV transmitter - Two wire ( 4 to 20 ) mA Output"
        '
        'TEMPERATUREToolStripMenuItem
        '
        Me.TEMPERATUREToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.TEMPERATUREToolStripMenuItem.Name = "TEMPERATUREToolStripMenuItem"
        Me.TEMPERATUREToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.TEMPERATUREToolStripMenuItem.Text = "TEMPERATURE"
        '
        'PROCESSToolStripMenuItem
        '
        Me.PROCESSToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.PROCESSToolStripMenuItem.Name = "PROCESSToolStripMenuItem"
        Me.PROCESSToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.PROCESSToolStripMenuItem.Text = "PROCESS"
        '
        'TTR200V
        '
        Me.TTR200V.BackColor = System.Drawing.SystemColors.Control
        Me.TTR200V.Name = "TTR200V"
        Me.TTR200V.Size = New System.Drawing.Size(210, 22)
        Me.TTR200V.Text = "TTR200V"
        Me.TTR200V.ToolTipText = "Smart RTD/Slide Wire/Resistance  transmitter - Three  wire ( 4 to 20 ) mA Output"
        '
        'VALNOTRA210310ToolStripMenuItem
        '
        Me.VALNOTRA210310ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA210ToolStripMenuItem, Me.VALNOTRA310ToolStripMenuItem})
        Me.VALNOTRA210310ToolStripMenuItem.Name = "VALNOTRA210310ToolStripMenuItem"
        Me.VALNOTRA210310ToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.VALNOTRA210310ToolStripMenuItem.Text = "VALNOTRA210 / VALNOTRA310"
        '
        'VALNOTRA210ToolStripMenuItem
        '
        Me.VALNOTRA210ToolStripMenuItem.Name = "VALNOTRA210ToolStripMenuItem"
        Me.VALNOTRA210ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.VALNOTRA210ToolStripMenuItem.Text = "VALNOTRA210"
        '
        'VALNOTRA310ToolStripMenuItem
        '
        Me.VALNOTRA310ToolStripMenuItem.Name = "VALNOTRA310ToolStripMenuItem"
        Me.VALNOTRA310ToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.VALNOTRA310ToolStripMenuItem.Text = "VALNOTRA310"
        '
        'VALNOTRA210310XToolStripMenuItem
        '
        Me.VALNOTRA210310XToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA210XToolStripMenuItem, Me.VALNOTRA310XToolStripMenuItem})
        Me.VALNOTRA210310XToolStripMenuItem.Name = "VALNOTRA210310XToolStripMenuItem"
        Me.VALNOTRA210310XToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.VALNOTRA210310XToolStripMenuItem.Text = "VALNOTRA210X / VALNOTRA310X"
        '
        'VALNOTRA210XToolStripMenuItem
        '
        Me.VALNOTRA210XToolStripMenuItem.Name = "VALNOTRA210XToolStripMenuItem"
        Me.VALNOTRA210XToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.VALNOTRA210XToolStripMenuItem.Text = "VALNOTRA210X"
        '
        'VALNOTRA310XToolStripMenuItem
        '
        Me.VALNOTRA310XToolStripMenuItem.Name = "VALNOTRA310XToolStripMenuItem"
        Me.VALNOTRA310XToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.VALNOTRA310XToolStripMenuItem.Text = "VALNOTRA310X"
        '
        'FIELD_HEAD
        '
        Me.FIELD_HEAD.BackColor = System.Drawing.SystemColors.Control
        Me.FIELD_HEAD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FIELD_HEAD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HTR200, Me.HTR200V, Me.HTR200TC})
        Me.FIELD_HEAD.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FIELD_HEAD.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.FIELD_HEAD.Name = "FIELD_HEAD"
        Me.FIELD_HEAD.Size = New System.Drawing.Size(221, 22)
        Me.FIELD_HEAD.Text = "Intergrated Head Tx"
        '
        'HTR200
        '
        Me.HTR200.BackColor = System.Drawing.SystemColors.Control
        Me.HTR200.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TemperatureToolStripMenuItem2, Me.PROCESSToolStripMenuItem2})
        Me.HTR200.Name = "HTR200"
        Me.HTR200.Size = New System.Drawing.Size(142, 22)
        Me.HTR200.Text = "HTR200"
        Me.HTR200.ToolTipText = "Smart RTD/Slide wire/Resistance Head - Two wire ( 4 to 20 ) mA Output"
        '
        'TemperatureToolStripMenuItem2
        '
        Me.TemperatureToolStripMenuItem2.BackColor = System.Drawing.SystemColors.Control
        Me.TemperatureToolStripMenuItem2.Name = "TemperatureToolStripMenuItem2"
        Me.TemperatureToolStripMenuItem2.Size = New System.Drawing.Size(168, 22)
        Me.TemperatureToolStripMenuItem2.Text = "TEMPERATURE"
        '
        'PROCESSToolStripMenuItem2
        '
        Me.PROCESSToolStripMenuItem2.BackColor = System.Drawing.SystemColors.Control
        Me.PROCESSToolStripMenuItem2.Name = "PROCESSToolStripMenuItem2"
        Me.PROCESSToolStripMenuItem2.Size = New System.Drawing.Size(168, 22)
        Me.PROCESSToolStripMenuItem2.Text = "PROCESS"
        '
        'HTR200V
        '
        Me.HTR200V.BackColor = System.Drawing.SystemColors.Control
        Me.HTR200V.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TEMPERTUREToolStripMenuItem, Me.PROCESSToolStripMenuItem3})
        Me.HTR200V.Name = "HTR200V"
        Me.HTR200V.Size = New System.Drawing.Size(142, 22)
        Me.HTR200V.Text = "HTR200V"
        Me.HTR200V.ToolTipText = "Smart RTD/Slide wire/Resistance Head - Three wire voltage Output"
        '
        'TEMPERTUREToolStripMenuItem
        '
        Me.TEMPERTUREToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.TEMPERTUREToolStripMenuItem.Name = "TEMPERTUREToolStripMenuItem"
        Me.TEMPERTUREToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.TEMPERTUREToolStripMenuItem.Text = "TEMPERATURE"
        '
        'PROCESSToolStripMenuItem3
        '
        Me.PROCESSToolStripMenuItem3.BackColor = System.Drawing.SystemColors.Control
        Me.PROCESSToolStripMenuItem3.Name = "PROCESSToolStripMenuItem3"
        Me.PROCESSToolStripMenuItem3.Size = New System.Drawing.Size(168, 22)
        Me.PROCESSToolStripMenuItem3.Text = "PROCESS"
        '
        'HTR200TC
        '
        Me.HTR200TC.BackColor = System.Drawing.SystemColors.Control
        Me.HTR200TC.Name = "HTR200TC"
        Me.HTR200TC.Size = New System.Drawing.Size(142, 22)
        Me.HTR200TC.Text = "HTR200TC"
        Me.HTR200TC.ToolTipText = "Smart thermocouple head - Two wire current output"
        '
        'FIELD_DISPLAY
        '
        Me.FIELD_DISPLAY.BackColor = System.Drawing.SystemColors.Control
        Me.FIELD_DISPLAY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FIELD_DISPLAY.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DM650, Me.DM670, Me.VALNOTRA710_1, Me.VALNOTRA320ToolStripMenuItem})
        Me.FIELD_DISPLAY.Name = "FIELD_DISPLAY"
        Me.FIELD_DISPLAY.Size = New System.Drawing.Size(221, 22)
        Me.FIELD_DISPLAY.Text = "Field Display Products"
        '
        'DM650
        '
        Me.DM650.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DM650TM, Me.DM650HM, Me.DM650PM, Me.DM650VI, Me.DM650LP, Me.DM650LC, Me.DM650RT})
        Me.DM650.Name = "DM650"
        Me.DM650.Size = New System.Drawing.Size(146, 22)
        Me.DM650.Text = "DM650"
        '
        'DM650TM
        '
        Me.DM650TM.Name = "DM650TM"
        Me.DM650TM.Size = New System.Drawing.Size(137, 22)
        Me.DM650TM.Text = "DM650TM"
        '
        'DM650HM
        '
        Me.DM650HM.Name = "DM650HM"
        Me.DM650HM.Size = New System.Drawing.Size(137, 22)
        Me.DM650HM.Text = "DM650HM"
        '
        'DM650PM
        '
        Me.DM650PM.Name = "DM650PM"
        Me.DM650PM.Size = New System.Drawing.Size(137, 22)
        Me.DM650PM.Text = "DM650PM"
        '
        'DM650VI
        '
        Me.DM650VI.Name = "DM650VI"
        Me.DM650VI.Size = New System.Drawing.Size(137, 22)
        Me.DM650VI.Text = "DM650VI"
        '
        'DM650LP
        '
        Me.DM650LP.Name = "DM650LP"
        Me.DM650LP.Size = New System.Drawing.Size(137, 22)
        Me.DM650LP.Text = "DM650LP"
        '
        'DM650LC
        '
        Me.DM650LC.Name = "DM650LC"
        Me.DM650LC.Size = New System.Drawing.Size(137, 22)
        Me.DM650LC.Text = "DM650LC"
        '
        'DM650RT
        '
        Me.DM650RT.Name = "DM650RT"
        Me.DM650RT.Size = New System.Drawing.Size(137, 22)
        Me.DM650RT.Text = "DM650RT"
        '
        'DM670
        '
        Me.DM670.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DM670TM, Me.DM670HM, Me.DM670PM, Me.DM670VI, Me.DM670LP, Me.DM670LC})
        Me.DM670.Name = "DM670"
        Me.DM670.Size = New System.Drawing.Size(146, 22)
        Me.DM670.Text = "DM670"
        '
        'DM670TM
        '
        Me.DM670TM.Name = "DM670TM"
        Me.DM670TM.Size = New System.Drawing.Size(137, 22)
        Me.DM670TM.Text = "DM670TM"
        '
        'DM670HM
        '
        Me.DM670HM.Name = "DM670HM"
        Me.DM670HM.Size = New System.Drawing.Size(137, 22)
        Me.DM670HM.Text = "DM670HM"
        '
        'DM670PM
        '
        Me.DM670PM.Name = "DM670PM"
        Me.DM670PM.Size = New System.Drawing.Size(137, 22)
        Me.DM670PM.Text = "DM670PM"
        '
        'DM670VI
        '
        Me.DM670VI.Name = "DM670VI"
        Me.DM670VI.Size = New System.Drawing.Size(137, 22)
        Me.DM670VI.Text = "DM670VI"
        '
        'DM670LP
        '
        Me.DM670LP.Name = "DM670LP"
        Me.DM670LP.Size = New System.Drawing.Size(137, 22)
        Me.DM670LP.Text = "DM670LP"
        '
        'DM670LC
        '
        Me.DM670LC.Name = "DM670LC"
        Me.DM670LC.Size = New System.Drawing.Size(137, 22)
        Me.DM670LC.Text = "DM670LC"
        '
        'VALNOTRA710_1
        '
        Me.VALNOTRA710_1.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA710_1.Name = "VALNOTRA710_1"
        Me.VALNOTRA710_1.Size = New System.Drawing.Size(146, 22)
        Me.VALNOTRA710_1.Text = "VALNOTRA710"
        Me.VALNOTRA710_1.ToolTipText = "Smart universal input field transmitter head withdisplay - Two wire ( 4 to 20) mA" & _
    " output"
        '
        'VALNOTRA320ToolStripMenuItem
        '
        Me.VALNOTRA320ToolStripMenuItem.Name = "VALNOTRA320ToolStripMenuItem"
        Me.VALNOTRA320ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.VALNOTRA320ToolStripMenuItem.Text = "VALNOTRA320(X)"
        '
        'FIELD_PROBES
        '
        Me.FIELD_PROBES.BackColor = System.Drawing.SystemColors.Control
        Me.FIELD_PROBES.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FIELD_PROBES.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PT100Probe, Me.PT100ProbeVolts, Me.STA206P, Me.ThermocoupleProbe})
        Me.FIELD_PROBES.Name = "FIELD_PROBES"
        Me.FIELD_PROBES.Size = New System.Drawing.Size(221, 22)
        Me.FIELD_PROBES.Text = "Probes Tx"
        '
        'PT100Probe
        '
        Me.PT100Probe.BackColor = System.Drawing.SystemColors.Control
        Me.PT100Probe.Name = "PT100Probe"
        Me.PT100Probe.Size = New System.Drawing.Size(240, 22)
        Me.PT100Probe.Text = "PT100 Probe"
        Me.PT100Probe.ToolTipText = "Smart PT100 Probe - Two wire ( 4 to 20 ) mA output"
        '
        'PT100ProbeVolts
        '
        Me.PT100ProbeVolts.BackColor = System.Drawing.SystemColors.Control
        Me.PT100ProbeVolts.Name = "PT100ProbeVolts"
        Me.PT100ProbeVolts.Size = New System.Drawing.Size(240, 22)
        Me.PT100ProbeVolts.Text = "PT100 Probe Voltage Out"
        Me.PT100ProbeVolts.ToolTipText = "Smart PT100 Probe -Three wire voltage output"
        '
        'STA206P
        '
        Me.STA206P.BackColor = System.Drawing.SystemColors.Control
        Me.STA206P.Name = "STA206P"
        Me.STA206P.Size = New System.Drawing.Size(240, 22)
        Me.STA206P.Text = "STA206P"
        '
        'ThermocoupleProbe
        '
        Me.ThermocoupleProbe.Name = "ThermocoupleProbe"
        Me.ThermocoupleProbe.Size = New System.Drawing.Size(240, 22)
        Me.ThermocoupleProbe.Text = "Thermocouple Probe"
        Me.ThermocoupleProbe.ToolTipText = "Smart Thermocouple input _ (4 to 20) mA two wire output"
        '
        'FIELD_HUMIDITY
        '
        Me.FIELD_HUMIDITY.BackColor = System.Drawing.SystemColors.Control
        Me.FIELD_HUMIDITY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FIELD_HUMIDITY.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA160_mA, Me.VALNOTRA160_V, Me.VALNOTRA160_M, Me.VALNOTRA161, Me.VALNOTRA161DP, Me.VALNOTRA162, Me.VALNOTRA162DP})
        Me.FIELD_HUMIDITY.Name = "FIELD_HUMIDITY"
        Me.FIELD_HUMIDITY.Size = New System.Drawing.Size(221, 22)
        Me.FIELD_HUMIDITY.Text = "Humidity Probes"
        '
        'VALNOTRA160_mA
        '
        Me.VALNOTRA160_mA.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA160_mA.Name = "VALNOTRA160_mA"
        Me.VALNOTRA160_mA.Size = New System.Drawing.Size(154, 22)
        Me.VALNOTRA160_mA.Text = "VALNOTRA160_mA"
        Me.VALNOTRA160_mA.ToolTipText = "Smart decimal channel RH/Temperature transducer - Two wire ( 4 to 20 ) mA output"
        '
        'VALNOTRA160_V
        '
        Me.VALNOTRA160_V.Name = "VALNOTRA160_V"
        Me.VALNOTRA160_V.Size = New System.Drawing.Size(154, 22)
        Me.VALNOTRA160_V.Text = "VALNOTRA160_V"
        '
        'VALNOTRA160_M
        '
        Me.VALNOTRA160_M.Name = "VALNOTRA160_M"
        Me.VALNOTRA160_M.Size = New System.Drawing.Size(154, 22)
        Me.VALNOTRA160_M.Text = "VALNOTRA160_M"
        '
        'VALNOTRA161
        '
        Me.VALNOTRA161.Name = "VALNOTRA161"
        Me.VALNOTRA161.Size = New System.Drawing.Size(154, 22)
        Me.VALNOTRA161.Text = "VALNOTRA161"
        '
        'VALNOTRA161DP
        '
        Me.VALNOTRA161DP.Name = "VALNOTRA161DP"
        Me.VALNOTRA161DP.Size = New System.Drawing.Size(154, 22)
        Me.VALNOTRA161DP.Text = "VALNOTRA161DP"
        '
        'VALNOTRA162
        '
        Me.VALNOTRA162.Name = "VALNOTRA162"
        Me.VALNOTRA162.Size = New System.Drawing.Size(154, 22)
        Me.VALNOTRA162.Text = "VALNOTRA162"
        '
        'VALNOTRA162DP
        '
        Me.VALNOTRA162DP.Name = "VALNOTRA162DP"
        Me.VALNOTRA162DP.Size = New System.Drawing.Size(154, 22)
        Me.VALNOTRA162DP.Text = "VALNOTRA162DP"
        '
        'FIELD_TRIPS
        '
        Me.FIELD_TRIPS.BackColor = System.Drawing.SystemColors.Control
        Me.FIELD_TRIPS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FIELD_TRIPS.Name = "FIELD_TRIPS"
        Me.FIELD_TRIPS.Size = New System.Drawing.Size(221, 22)
        Me.FIELD_TRIPS.Text = "Field Trips"
        '
        'AdditionalProducts
        '
        Me.AdditionalProducts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA203WToolStripMenuItem, Me.VALNOTRA206CWToolStripMenuItem})
        Me.AdditionalProducts.Name = "AdditionalProducts"
        Me.AdditionalProducts.Size = New System.Drawing.Size(221, 22)
        Me.AdditionalProducts.Text = "Additional Products"
        '
        'VALNOTRA203WToolStripMenuItem
        '
        Me.VALNOTRA203WToolStripMenuItem.Name = "VALNOTRA203WToolStripMenuItem"
        Me.VALNOTRA203WToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.VALNOTRA203WToolStripMenuItem.Text = "VALNOTRA203W"
        '
        'VALNOTRA206CWToolStripMenuItem
        '
        Me.VALNOTRA206CWToolStripMenuItem.Name = "VALNOTRA206CWToolStripMenuItem"
        Me.VALNOTRA206CWToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.VALNOTRA206CWToolStripMenuItem.Text = "VALNOTRA206CW"
        '
        'DIN
        '
        Me.DIN.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DIN_LOOP, Me.DIN_SINGLE_POWERED, Me.DIN_DUAL_POWERED, Me.DIN_TRIPS, Me.DIN_DISPLAY, Me.MODBUS})
        Me.DIN.ForeColor = System.Drawing.Color.Black
        Me.DIN.Name = "DIN"
        Me.DIN.Size = New System.Drawing.Size(175, 20)
        Me.DIN.Text = "Panel/Din Rail Products"
        '
        'DIN_LOOP
        '
        Me.DIN_LOOP.BackColor = System.Drawing.SystemColors.Control
        Me.DIN_LOOP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DIN_LOOP.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA1400VI, Me.VALNOTRA1603, Me.VALNOTRA1605, Me.VALNOTRA1610, Me.VALNOTRA1615ToolStripMenuItem, Me.VALNOTRA1636, Me.VALNOTRA1800XR, Me.VALNOTRA1800XTC, Me.VALNOTRA315ToolStripMenuItem})
        Me.DIN_LOOP.Name = "DIN_LOOP"
        Me.DIN_LOOP.Size = New System.Drawing.Size(219, 22)
        Me.DIN_LOOP.Text = "2 Wire Loop Powered "
        '
        'VALNOTRA1400VI
        '
        Me.VALNOTRA1400VI.Name = "VALNOTRA1400VI"
        Me.VALNOTRA1400VI.Size = New System.Drawing.Size(262, 22)
        Me.VALNOTRA1400VI.Text = "VALNOTRA1400VI"
        '
        'VALNOTRA1603
        '
        Me.VALNOTRA1603.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1603.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA1603P, Me.VALNOTRA1603TC, Me.VALNOTRA1603I})
        Me.VALNOTRA1603.Name = "VALNOTRA1603"
        Me.VALNOTRA1603.Size = New System.Drawing.Size(262, 22)
        Me.VALNOTRA1603.Text = "VALNOTRA1603"
        '
        'VALNOTRA1603P
        '
        Me.VALNOTRA1603P.Name = "VALNOTRA1603P"
        Me.VALNOTRA1603P.Size = New System.Drawing.Size(151, 22)
        Me.VALNOTRA1603P.Text = "VALNOTRA1603P"
        '
        'VALNOTRA1603TC
        '
        Me.VALNOTRA1603TC.Name = "VALNOTRA1603TC"
        Me.VALNOTRA1603TC.Size = New System.Drawing.Size(151, 22)
        Me.VALNOTRA1603TC.Text = "VALNOTRA1603TC"
        '
        'VALNOTRA1603I
        '
        Me.VALNOTRA1603I.Name = "VALNOTRA1603I"
        Me.VALNOTRA1603I.Size = New System.Drawing.Size(151, 22)
        Me.VALNOTRA1603I.Text = "VALNOTRA1603I"
        '
        'VALNOTRA1605
        '
        Me.VALNOTRA1605.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA1605P, Me.VALNOTRA1605TC, Me.VALNOTRA1605TH, Me.VALNOTRA1605W})
        Me.VALNOTRA1605.Name = "VALNOTRA1605"
        Me.VALNOTRA1605.Size = New System.Drawing.Size(262, 22)
        Me.VALNOTRA1605.Text = "VALNOTRA1605"
        '
        'VALNOTRA1605P
        '
        Me.VALNOTRA1605P.Name = "VALNOTRA1605P"
        Me.VALNOTRA1605P.Size = New System.Drawing.Size(151, 22)
        Me.VALNOTRA1605P.Text = "VALNOTRA1605P"
        '
        'VALNOTRA1605TC
        '
        Me.VALNOTRA1605TC.Name = "VALNOTRA1605TC"
        Me.VALNOTRA1605TC.Size = New System.Drawing.Size(151, 22)
        Me.VALNOTRA1605TC.Text = "VALNOTRA1605TC"
        '
        'VALNOTRA1605TH
        '
        Me.VALNOTRA1605TH.Name = "VALNOTRA1605TH"
        Me.VALNOTRA1605TH.Size = New System.Drawing.Size(151, 22)
        Me.VALNOTRA1605TH.Text = "VALNOTRA1605TH"
        '
        'VALNOTRA1605W
        '
        Me.VALNOTRA1605W.Name = "VALNOTRA1605W"
        Me.VALNOTRA1605W.Size = New System.Drawing.Size(151, 22)
        Me.VALNOTRA1605W.Text = "VALNOTRA1605W"
        '
        'VALNOTRA1610
        '
        Me.VALNOTRA1610.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1610.Name = "VALNOTRA1610"
        Me.VALNOTRA1610.Size = New System.Drawing.Size(262, 22)
        Me.VALNOTRA1610.Text = "VALNOTRA1610"
        '
        'VALNOTRA1615ToolStripMenuItem
        '
        Me.VALNOTRA1615ToolStripMenuItem.Name = "VALNOTRA1615ToolStripMenuItem"
        Me.VALNOTRA1615ToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.VALNOTRA1615ToolStripMenuItem.Text = "VALNOTRA1615"
        '
        'VALNOTRA1636
        '
        Me.VALNOTRA1636.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1636.Name = "VALNOTRA1636"
        Me.VALNOTRA1636.Size = New System.Drawing.Size(262, 22)
        Me.VALNOTRA1636.Text = "VALNOTRA1636"
        '
        'VALNOTRA1800XR
        '
        Me.VALNOTRA1800XR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Temperature_VALNOTRA180xR, Me.ProcessVALNOTRA180xR})
        Me.VALNOTRA1800XR.Name = "VALNOTRA1800XR"
        Me.VALNOTRA1800XR.Size = New System.Drawing.Size(262, 22)
        Me.VALNOTRA1800XR.Text = "VALNOTRA1801XR / VALNOTRA1802XR"
        '
        'Temperature_VALNOTRA180xR
        '
        Me.Temperature_VALNOTRA180xR.Name = "Temperature_VALNOTRA180xR"
        Me.Temperature_VALNOTRA180xR.Size = New System.Drawing.Size(168, 22)
        Me.Temperature_VALNOTRA180xR.Text = "TEMPERATURE"
        '
        'ProcessVALNOTRA180xR
        '
        Me.ProcessVALNOTRA180xR.Name = "ProcessVALNOTRA180xR"
        Me.ProcessVALNOTRA180xR.Size = New System.Drawing.Size(168, 22)
        Me.ProcessVALNOTRA180xR.Text = "PROCESS"
        '
        'VALNOTRA1800XTC
        '
        Me.VALNOTRA1800XTC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TEMPERATURESEM180xTC})
        Me.VALNOTRA1800XTC.Name = "VALNOTRA1800XTC"
        Me.VALNOTRA1800XTC.Size = New System.Drawing.Size(262, 22)
        Me.VALNOTRA1800XTC.Text = "VALNOTRA1801XTC / VALNOTRA1802XTC"
        '
        'TEMPERATURESEM180xTC
        '
        Me.TEMPERATURESEM180xTC.Name = "TEMPERATURESEM180xTC"
        Me.TEMPERATURESEM180xTC.Size = New System.Drawing.Size(168, 22)
        Me.TEMPERATURESEM180xTC.Text = "TEMPERATURE"
        '
        'VALNOTRA315ToolStripMenuItem
        '
        Me.VALNOTRA315ToolStripMenuItem.Name = "VALNOTRA315ToolStripMenuItem"
        Me.VALNOTRA315ToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.VALNOTRA315ToolStripMenuItem.Text = "VALNOTRA315"
        '
        'DIN_SINGLE_POWERED
        '
        Me.DIN_SINGLE_POWERED.BackColor = System.Drawing.SystemColors.Control
        Me.DIN_SINGLE_POWERED.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DIN_SINGLE_POWERED.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA1600T, Me.VALNOTRA1600VI, Me.VALNOTRA1600B, Me.VALNOTRA1600F_Menu, Me.VALNOTRA1620, Me.VALNOTRA1630, Me.VALNOTRA1633, Me.VALNOTRA1700})
        Me.DIN_SINGLE_POWERED.Name = "DIN_SINGLE_POWERED"
        Me.DIN_SINGLE_POWERED.Size = New System.Drawing.Size(219, 22)
        Me.DIN_SINGLE_POWERED.Text = "Single Channel "
        '
        'VALNOTRA1600T
        '
        Me.VALNOTRA1600T.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1600T.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TemperatureConditionerToolStripMenuItem, Me.ProcessSignalConditionerToolStripMenuItem})
        Me.VALNOTRA1600T.Name = "VALNOTRA1600T"
        Me.VALNOTRA1600T.Size = New System.Drawing.Size(148, 22)
        Me.VALNOTRA1600T.Text = "VALNOTRA1600T"
        '
        'TemperatureConditionerToolStripMenuItem
        '
        Me.TemperatureConditionerToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.TemperatureConditionerToolStripMenuItem.Name = "TemperatureConditionerToolStripMenuItem"
        Me.TemperatureConditionerToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.TemperatureConditionerToolStripMenuItem.Text = "Temperature Mode"
        Me.TemperatureConditionerToolStripMenuItem.ToolTipText = "Rtd, Thermocouple In, Process Signal Out"
        '
        'ProcessSignalConditionerToolStripMenuItem
        '
        Me.ProcessSignalConditionerToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ProcessSignalConditionerToolStripMenuItem.Name = "ProcessSignalConditionerToolStripMenuItem"
        Me.ProcessSignalConditionerToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ProcessSignalConditionerToolStripMenuItem.Text = "Process Signal Mode"
        Me.ProcessSignalConditionerToolStripMenuItem.ToolTipText = "Resistance,mV or Slide Wire In, Process Signal  Out"
        '
        'VALNOTRA1600VI
        '
        Me.VALNOTRA1600VI.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1600VI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BasicSetupToolStripMenuItem1, Me.AdvancedSetupToolStripMenuItem1})
        Me.VALNOTRA1600VI.Name = "VALNOTRA1600VI"
        Me.VALNOTRA1600VI.Size = New System.Drawing.Size(148, 22)
        Me.VALNOTRA1600VI.Text = "VALNOTRA1600VI"
        '
        'BasicSetupToolStripMenuItem1
        '
        Me.BasicSetupToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.BasicSetupToolStripMenuItem1.Name = "BasicSetupToolStripMenuItem1"
        Me.BasicSetupToolStripMenuItem1.Size = New System.Drawing.Size(281, 22)
        Me.BasicSetupToolStripMenuItem1.Text = "Process Signal Mode"
        Me.BasicSetupToolStripMenuItem1.ToolTipText = "Signal in to signal  out conditioner."
        '
        'AdvancedSetupToolStripMenuItem1
        '
        Me.AdvancedSetupToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.AdvancedSetupToolStripMenuItem1.Name = "AdvancedSetupToolStripMenuItem1"
        Me.AdvancedSetupToolStripMenuItem1.Size = New System.Drawing.Size(281, 22)
        Me.AdvancedSetupToolStripMenuItem1.Text = "Advanced Process Signal mode"
        Me.AdvancedSetupToolStripMenuItem1.ToolTipText = "Process signal conditioner with scaling linearisation or profiling."
        '
        'VALNOTRA1600B
        '
        Me.VALNOTRA1600B.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1600B.Name = "VALNOTRA1600B"
        Me.VALNOTRA1600B.Size = New System.Drawing.Size(148, 22)
        Me.VALNOTRA1600B.Text = "VALNOTRA1600B"
        '
        'VALNOTRA1600F_Menu
        '
        Me.VALNOTRA1600F_Menu.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1600F_Menu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA1600F, Me.VALNOTRA1600F_Frequency, Me.VALNOTRA1600FCounter})
        Me.VALNOTRA1600F_Menu.Name = "VALNOTRA1600F_Menu"
        Me.VALNOTRA1600F_Menu.Size = New System.Drawing.Size(148, 22)
        Me.VALNOTRA1600F_Menu.Text = "VALNOTRA1600F"
        '
        'VALNOTRA1600F
        '
        Me.VALNOTRA1600F.Name = "VALNOTRA1600F"
        Me.VALNOTRA1600F.Size = New System.Drawing.Size(216, 22)
        Me.VALNOTRA1600F.Text = "Basic Frequency"
        '
        'VALNOTRA1600F_Frequency
        '
        Me.VALNOTRA1600F_Frequency.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1600F_Frequency.Name = "VALNOTRA1600F_Frequency"
        Me.VALNOTRA1600F_Frequency.Size = New System.Drawing.Size(216, 22)
        Me.VALNOTRA1600F_Frequency.Text = "Advanced Frequency "
        '
        'VALNOTRA1600FCounter
        '
        Me.VALNOTRA1600FCounter.Name = "VALNOTRA1600FCounter"
        Me.VALNOTRA1600FCounter.Size = New System.Drawing.Size(216, 22)
        Me.VALNOTRA1600FCounter.Text = "Counter Mode"
        '
        'VALNOTRA1620
        '
        Me.VALNOTRA1620.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1620.Name = "VALNOTRA1620"
        Me.VALNOTRA1620.Size = New System.Drawing.Size(148, 22)
        Me.VALNOTRA1620.Text = "VALNOTRA1620"
        '
        'VALNOTRA1630
        '
        Me.VALNOTRA1630.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1630.Name = "VALNOTRA1630"
        Me.VALNOTRA1630.Size = New System.Drawing.Size(148, 22)
        Me.VALNOTRA1630.Text = "VALNOTRA1630"
        '
        'VALNOTRA1633
        '
        Me.VALNOTRA1633.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1633.Name = "VALNOTRA1633"
        Me.VALNOTRA1633.Size = New System.Drawing.Size(148, 22)
        Me.VALNOTRA1633.Text = "VALNOTRA1633"
        '
        'VALNOTRA1700
        '
        Me.VALNOTRA1700.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1700.Name = "VALNOTRA1700"
        Me.VALNOTRA1700.Size = New System.Drawing.Size(148, 22)
        Me.VALNOTRA1700.Text = "VALNOTRA1700"
        '
        'DIN_DUAL_POWERED
        '
        Me.DIN_DUAL_POWERED.BackColor = System.Drawing.SystemColors.Control
        Me.DIN_DUAL_POWERED.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DIN_DUAL_POWERED.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA1720, Me.VALNOTRA1750})
        Me.DIN_DUAL_POWERED.Name = "DIN_DUAL_POWERED"
        Me.DIN_DUAL_POWERED.Size = New System.Drawing.Size(219, 22)
        Me.DIN_DUAL_POWERED.Text = "Dual Channel "
        '
        'VALNOTRA1720
        '
        Me.VALNOTRA1720.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1720.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA1720ToolStripMenuItem, Me.VALNOTRA1720AdvancedToolStripMenuItem})
        Me.VALNOTRA1720.Name = "VALNOTRA1720"
        Me.VALNOTRA1720.Size = New System.Drawing.Size(138, 22)
        Me.VALNOTRA1720.Text = "VALNOTRA1720 "
        '
        'VALNOTRA1720ToolStripMenuItem
        '
        Me.VALNOTRA1720ToolStripMenuItem.Name = "VALNOTRA1720ToolStripMenuItem"
        Me.VALNOTRA1720ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.VALNOTRA1720ToolStripMenuItem.Text = "VALNOTRA1720"
        '
        'VALNOTRA1720AdvancedToolStripMenuItem
        '
        Me.VALNOTRA1720AdvancedToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1720AdvancedToolStripMenuItem.Name = "VALNOTRA1720AdvancedToolStripMenuItem"
        Me.VALNOTRA1720AdvancedToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.VALNOTRA1720AdvancedToolStripMenuItem.Text = "VALNOTRA1720- Advanced"
        '
        'VALNOTRA1750
        '
        Me.VALNOTRA1750.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1750.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA1750ToolStripMenuItem, Me.VALNOTRA1750AdvancedToolStripMenuItem})
        Me.VALNOTRA1750.Name = "VALNOTRA1750"
        Me.VALNOTRA1750.Size = New System.Drawing.Size(138, 22)
        Me.VALNOTRA1750.Text = "VALNOTRA1750"
        '
        'VALNOTRA1750ToolStripMenuItem
        '
        Me.VALNOTRA1750ToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1750ToolStripMenuItem.Name = "VALNOTRA1750ToolStripMenuItem"
        Me.VALNOTRA1750ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.VALNOTRA1750ToolStripMenuItem.Text = "VALNOTRA1750"
        '
        'VALNOTRA1750AdvancedToolStripMenuItem
        '
        Me.VALNOTRA1750AdvancedToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1750AdvancedToolStripMenuItem.Name = "VALNOTRA1750AdvancedToolStripMenuItem"
        Me.VALNOTRA1750AdvancedToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.VALNOTRA1750AdvancedToolStripMenuItem.Text = "VALNOTRA1750 Advanced"
        '
        'DIN_TRIPS
        '
        Me.DIN_TRIPS.BackColor = System.Drawing.SystemColors.Control
        Me.DIN_TRIPS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DIN_TRIPS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA1630_2, Me.VALNOTRA1633_2, Me.VALNOTRA1636_2, Me.VALNOTRA1700_2, Me.VALNOTRA1600F_Menu_2})
        Me.DIN_TRIPS.Name = "DIN_TRIPS"
        Me.DIN_TRIPS.Size = New System.Drawing.Size(219, 22)
        Me.DIN_TRIPS.Text = "Relay Contacts"
        '
        'VALNOTRA1630_2
        '
        Me.VALNOTRA1630_2.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1630_2.Name = "VALNOTRA1630_2"
        Me.VALNOTRA1630_2.Size = New System.Drawing.Size(140, 22)
        Me.VALNOTRA1630_2.Text = "VALNOTRA1630"
        '
        'VALNOTRA1633_2
        '
        Me.VALNOTRA1633_2.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1633_2.Name = "VALNOTRA1633_2"
        Me.VALNOTRA1633_2.Size = New System.Drawing.Size(140, 22)
        Me.VALNOTRA1633_2.Text = "VALNOTRA1633"
        '
        'VALNOTRA1636_2
        '
        Me.VALNOTRA1636_2.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1636_2.Name = "VALNOTRA1636_2"
        Me.VALNOTRA1636_2.Size = New System.Drawing.Size(140, 22)
        Me.VALNOTRA1636_2.Text = "VALNOTRA1636"
        '
        'VALNOTRA1700_2
        '
        Me.VALNOTRA1700_2.BackColor = System.Drawing.SystemColors.Control
        Me.VALNOTRA1700_2.Name = "VALNOTRA1700_2"
        Me.VALNOTRA1700_2.Size = New System.Drawing.Size(140, 22)
        Me.VALNOTRA1700_2.Text = "VALNOTRA1700"
        '
        'VALNOTRA1600F_Menu_2
        '
        Me.VALNOTRA1600F_Menu_2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VALNOTRA1600F_2, Me.VALNOTRA1600F_Frequency_2, Me.VALNOTRA1600FCounter_2})
        Me.VALNOTRA1600F_Menu_2.Name = "VALNOTRA1600F_Menu_2"
        Me.VALNOTRA1600F_Menu_2.Size = New System.Drawing.Size(140, 22)
        Me.VALNOTRA1600F_Menu_2.Text = "VALNOTRA1600F"
        '
        'VALNOTRA1600F_2
        '
        Me.VALNOTRA1600F_2.Name = "VALNOTRA1600F_2"
        Me.VALNOTRA1600F_2.Size = New System.Drawing.Size(211, 22)
        Me.VALNOTRA1600F_2.Text = "Frequency Basic"
        '
        'VALNOTRA1600F_Frequency_2
        '
        Me.VALNOTRA1600F_Frequency_2.Name = "VALNOTRA1600F_Frequency_2"
        Me.VALNOTRA1600F_Frequency_2.Size = New System.Drawing.Size(211, 22)
        Me.VALNOTRA1600F_Frequency_2.Text = "Frequency Advanced"
        '
        'VALNOTRA1600FCounter_2
        '
        Me.VALNOTRA1600FCounter_2.Name = "VALNOTRA1600FCounter_2"
        Me.VALNOTRA1600FCounter_2.Size = New System.Drawing.Size(211, 22)
        Me.VALNOTRA1600FCounter_2.Text = "Counter"
        '
        'DIN_DISPLAY
        '
        Me.DIN_DISPLAY.BackColor = System.Drawing.SystemColors.Control
        Me.DIN_DISPLAY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DIN_DISPLAY.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DM3XX1, Me.DM3XX2, Me.DM3XX3, Me.DM3XX4})
        Me.DIN_DISPLAY.Name = "DIN_DISPLAY"
        Me.DIN_DISPLAY.Size = New System.Drawing.Size(219, 22)
        Me.DIN_DISPLAY.Text = "Displays"
        '
        'DM3XX1
        '
        Me.DM3XX1.Name = "DM3XX1"
        Me.DM3XX1.Size = New System.Drawing.Size(128, 22)
        Me.DM3XX1.Text = "DM3XX1"
        '
        'DM3XX2
        '
        Me.DM3XX2.Name = "DM3XX2"
        Me.DM3XX2.Size = New System.Drawing.Size(128, 22)
        Me.DM3XX2.Text = "DM3XX2"
        '
        'DM3XX3
        '
        Me.DM3XX3.Name = "DM3XX3"
        Me.DM3XX3.Size = New System.Drawing.Size(128, 22)
        Me.DM3XX3.Text = "DM3XX3"
        '
        'DM3XX4
        '
        Me.DM3XX4.Name = "DM3XX4"
        Me.DM3XX4.Size = New System.Drawing.Size(128, 22)
        Me.DM3XX4.Text = "DM3XX4"
        '
        'MODBUS
        '
        Me.MODBUS.BackColor = System.Drawing.SystemColors.Control
        Me.MODBUS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VELNOTRO, Me.DM3600ToolStripMenuItem})
        Me.MODBUS.Name = "MODBUS"
        Me.MODBUS.Size = New System.Drawing.Size(219, 22)
        Me.MODBUS.Text = "ModBus"
        '
        'VELNOTRO
        '
        Me.VELNOTRO.BackColor = System.Drawing.SystemColors.Control
        Me.VELNOTRO.Name = "VELNOTRO"
        Me.VELNOTRO.Size = New System.Drawing.Size(133, 22)
        Me.VELNOTRO.Text = "VALNOTRA2000"
        '
        'DM3600ToolStripMenuItem
        '
        Me.DM3600ToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.DM3600ToolStripMenuItem.Name = "DM3600ToolStripMenuItem"
        Me.DM3600ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.DM3600ToolStripMenuItem.Text = "DM3600"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserCalibrationToolStripMenuItem, Me.Recovery, Me.InstallDriversToolStripMenuItem, Me.IconTestFormToolStripMenuItem, Me.CheckForUpdateToolStripMenuItem, Me.ClearSystemDefaultsToolStripMenuItem, Me.SettingsToolStripMenuItem1})
        Me.SettingsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(73, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'UserCalibrationToolStripMenuItem
        '
        Me.UserCalibrationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TurnOnToolStripMenuItem, Me.TurnOffToolStripMenuItem})
        Me.UserCalibrationToolStripMenuItem.Name = "UserCalibrationToolStripMenuItem"
        Me.UserCalibrationToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.UserCalibrationToolStripMenuItem.Text = "Reserved Functions"
        '
        'TurnOnToolStripMenuItem
        '
        Me.TurnOnToolStripMenuItem.Name = "TurnOnToolStripMenuItem"
        Me.TurnOnToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.TurnOnToolStripMenuItem.Text = "Turn On"
        '
        'TurnOffToolStripMenuItem
        '
        Me.TurnOffToolStripMenuItem.Name = "TurnOffToolStripMenuItem"
        Me.TurnOffToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.TurnOffToolStripMenuItem.Text = "Turn Off"
        '
        'Recovery
        '
        Me.Recovery.Name = "Recovery"
        Me.Recovery.Size = New System.Drawing.Size(224, 22)
        Me.Recovery.Text = "Recovery"
        '
        'InstallDriversToolStripMenuItem
        '
        Me.InstallDriversToolStripMenuItem.Name = "InstallDriversToolStripMenuItem"
        Me.InstallDriversToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.InstallDriversToolStripMenuItem.Text = "Install Drivers"
        '
        'IconTestFormToolStripMenuItem
        '
        Me.IconTestFormToolStripMenuItem.Name = "IconTestFormToolStripMenuItem"
        Me.IconTestFormToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.IconTestFormToolStripMenuItem.Text = "Icon Explanations"
        '
        'CheckForUpdateToolStripMenuItem
        '
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        Me.CheckForUpdateToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.CheckForUpdateToolStripMenuItem.Text = "Check for Update"
        Me.CheckForUpdateToolStripMenuItem.Visible = False
        '
        'ClearSystemDefaultsToolStripMenuItem
        '
        Me.ClearSystemDefaultsToolStripMenuItem.Name = "ClearSystemDefaultsToolStripMenuItem"
        Me.ClearSystemDefaultsToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.ClearSystemDefaultsToolStripMenuItem.Text = "Clear System Defaults"
        '
        'SettingsToolStripMenuItem1
        '
        Me.SettingsToolStripMenuItem1.Name = "SettingsToolStripMenuItem1"
        Me.SettingsToolStripMenuItem1.Size = New System.Drawing.Size(224, 22)
        Me.SettingsToolStripMenuItem1.Text = "Settings"
        Me.SettingsToolStripMenuItem1.Visible = False
        '
        'Tools
        '
        Me.Tools.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalculatorPVToSignalSignalToPVToolStripMenuItem, Me.TemperatureConverterToolStripMenuItem, Me.OhmsLawCalculatorToolStripMenuItem, Me.ThermocoupleCableSearchToolStripMenuItem, Me.RTDCalculatorToolStripMenuItem, Me.VolumeCalculatorToolStripMenuItem, Me.PressureCalculatorToolStripMenuItem})
        Me.Tools.ForeColor = System.Drawing.Color.Black
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(54, 20)
        Me.Tools.Text = "Tools"
        '
        'CalculatorPVToSignalSignalToPVToolStripMenuItem
        '
        Me.CalculatorPVToSignalSignalToPVToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.CalculatorPVToSignalSignalToPVToolStripMenuItem.Name = "CalculatorPVToSignalSignalToPVToolStripMenuItem"
        Me.CalculatorPVToSignalSignalToPVToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.CalculatorPVToSignalSignalToPVToolStripMenuItem.Text = "Calculator PV to signal / Signal to PV"
        '
        'TemperatureConverterToolStripMenuItem
        '
        Me.TemperatureConverterToolStripMenuItem.Name = "TemperatureConverterToolStripMenuItem"
        Me.TemperatureConverterToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.TemperatureConverterToolStripMenuItem.Text = "Temperature Converter"
        '
        'OhmsLawCalculatorToolStripMenuItem
        '
        Me.OhmsLawCalculatorToolStripMenuItem.Name = "OhmsLawCalculatorToolStripMenuItem"
        Me.OhmsLawCalculatorToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.OhmsLawCalculatorToolStripMenuItem.Text = "Ohm's Law Calculator"
        Me.OhmsLawCalculatorToolStripMenuItem.Visible = False
        '
        'ThermocoupleCableSearchToolStripMenuItem
        '
        Me.ThermocoupleCableSearchToolStripMenuItem.Name = "ThermocoupleCableSearchToolStripMenuItem"
        Me.ThermocoupleCableSearchToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.ThermocoupleCableSearchToolStripMenuItem.Text = "Thermocouple Cable Search"
        '
        'RTDCalculatorToolStripMenuItem
        '
        Me.RTDCalculatorToolStripMenuItem.Name = "RTDCalculatorToolStripMenuItem"
        Me.RTDCalculatorToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.RTDCalculatorToolStripMenuItem.Text = "RTD Calculator"
        '
        'VolumeCalculatorToolStripMenuItem
        '
        Me.VolumeCalculatorToolStripMenuItem.Name = "VolumeCalculatorToolStripMenuItem"
        Me.VolumeCalculatorToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.VolumeCalculatorToolStripMenuItem.Text = "Volume Calculator"
        Me.VolumeCalculatorToolStripMenuItem.Visible = False
        '
        'PressureCalculatorToolStripMenuItem
        '
        Me.PressureCalculatorToolStripMenuItem.Name = "PressureCalculatorToolStripMenuItem"
        Me.PressureCalculatorToolStripMenuItem.Size = New System.Drawing.Size(323, 22)
        Me.PressureCalculatorToolStripMenuItem.Text = "Pressure Calculator"
        '
        'QuickSelect
        '
        Me.QuickSelect.Name = "QuickSelect"
        Me.QuickSelect.Size = New System.Drawing.Size(115, 20)
        Me.QuickSelect.Text = "Quick Connect"
        '
        'NFC
        '
        Me.NFC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DM645ToolStripMenuItem})
        Me.NFC.Name = "NFC"
        Me.NFC.Size = New System.Drawing.Size(45, 20)
        Me.NFC.Text = "NFC"
        '
        'DM645ToolStripMenuItem
        '
        Me.DM645ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DM645LP, Me.DM645TM})
        Me.DM645ToolStripMenuItem.Name = "DM645ToolStripMenuItem"
        Me.DM645ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DM645ToolStripMenuItem.Text = "DM645"
        '
        'DM645LP
        '
        Me.DM645LP.Name = "DM645LP"
        Me.DM645LP.Size = New System.Drawing.Size(136, 22)
        Me.DM645LP.Text = "DM645LP"
        '
        'DM645TM
        '
        Me.DM645TM.Name = "DM645TM"
        Me.DM645TM.Size = New System.Drawing.Size(136, 22)
        Me.DM645TM.Text = "DM645TM"
        '
        'LoadFileDialog
        '
        Me.LoadFileDialog.FileName = "Load"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.FileName = "Save"
        '
        'Welcome
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(792, 273)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Welcome"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
