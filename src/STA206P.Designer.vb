<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class STA206P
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(STA206P))
        Me.DataSet1 = New System.Data.DataSet()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblUnits1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboUnitsEdit = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSignalRangeHigh = New System.Windows.Forms.TextBox()
        Me.txtSignalRangeLow = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PanelMonitor = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ScanRate = New System.Windows.Forms.NumericUpDown()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.ButtonScreen = New System.Windows.Forms.Button()
        Me.ButtonHalt = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mAOUT = New System.Windows.Forms.Label()
        Me.ProcessData = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ElectricalSiganl = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonScan = New System.Windows.Forms.ToolStripButton()
        Me.Warning = New System.Windows.Forms.ToolStripLabel()
        Me.Help = New System.Windows.Forms.ToolStripButton()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ErrorSignal = New System.Windows.Forms.ComboBox()
        Me.lblUnits2 = New System.Windows.Forms.Label()
        Me.HighRange = New System.Windows.Forms.NumericUpDown()
        Me.LowRange = New System.Windows.Forms.NumericUpDown()
        Me.lblHighBandA = New System.Windows.Forms.Label()
        Me.lblSetpointB = New System.Windows.Forms.Label()
        Me.lblSetpointA = New System.Windows.Forms.Label()
        Me.Panelcal = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCal200_0mV = New System.Windows.Forms.TextBox()
        Me.txtCal0_0mV = New System.Windows.Forms.TextBox()
        Me.ButtonCalmV = New System.Windows.Forms.Button()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtCalSample = New System.Windows.Forms.TextBox()
        Me.ButtonPreset19_5mA_1 = New System.Windows.Forms.Button()
        Me.ButtonPreset4_5mA_1 = New System.Windows.Forms.Button()
        Me.TxtCalData_19_5mA_1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_4_0mA_1 = New System.Windows.Forms.TextBox()
        Me.ButtonCal19_5mA_1 = New System.Windows.Forms.Button()
        Me.ButtonCal4mA_1 = New System.Windows.Forms.Button()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.HighRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelcal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblUnits1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.cboUnitsEdit)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtSignalRangeHigh)
        Me.Panel1.Controls.Add(Me.txtSignalRangeLow)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(10, 35)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(408, 286)
        Me.Panel1.TabIndex = 182
        '
        'lblUnits1
        '
        Me.lblUnits1.AutoSize = True
        Me.lblUnits1.Location = New System.Drawing.Point(354, 90)
        Me.lblUnits1.Name = "lblUnits1"
        Me.lblUnits1.Size = New System.Drawing.Size(23, 16)
        Me.lblUnits1.TabIndex = 226
        Me.lblUnits1.Text = "°C"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(22, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 16)
        Me.Label8.TabIndex = 225
        Me.Label8.Text = "Full Working Range"
        '
        'cboUnitsEdit
        '
        Me.cboUnitsEdit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitsEdit.FormattingEnabled = True
        Me.cboUnitsEdit.Items.AddRange(New Object() {"° C", "° F"})
        Me.cboUnitsEdit.Location = New System.Drawing.Point(252, 159)
        Me.cboUnitsEdit.Name = "cboUnitsEdit"
        Me.cboUnitsEdit.Size = New System.Drawing.Size(125, 24)
        Me.cboUnitsEdit.TabIndex = 224
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 162)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 16)
        Me.Label3.TabIndex = 223
        Me.Label3.Text = "Select Temperature Units"
        '
        'txtSignalRangeHigh
        '
        Me.txtSignalRangeHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeHigh.Location = New System.Drawing.Point(252, 87)
        Me.txtSignalRangeHigh.Name = "txtSignalRangeHigh"
        Me.txtSignalRangeHigh.ReadOnly = True
        Me.txtSignalRangeHigh.Size = New System.Drawing.Size(93, 22)
        Me.txtSignalRangeHigh.TabIndex = 220
        Me.txtSignalRangeHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSignalRangeLow
        '
        Me.txtSignalRangeLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeLow.Location = New System.Drawing.Point(96, 87)
        Me.txtSignalRangeLow.Name = "txtSignalRangeLow"
        Me.txtSignalRangeLow.ReadOnly = True
        Me.txtSignalRangeLow.Size = New System.Drawing.Size(89, 22)
        Me.txtSignalRangeLow.TabIndex = 219
        Me.txtSignalRangeLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(206, 90)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 16)
        Me.Label16.TabIndex = 197
        Me.Label16.Text = "to"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(182, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "INPUT  PT100 Sensor"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.PanelMonitor)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.mAOUT)
        Me.Panel3.Controls.Add(Me.ProcessData)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.ElectricalSiganl)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(746, 35)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(135, 286)
        Me.Panel3.TabIndex = 185
        '
        'PanelMonitor
        '
        Me.PanelMonitor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelMonitor.Controls.Add(Me.Label11)
        Me.PanelMonitor.Controls.Add(Me.ScanRate)
        Me.PanelMonitor.Controls.Add(Me.lblMonitor)
        Me.PanelMonitor.Controls.Add(Me.ButtonScreen)
        Me.PanelMonitor.Controls.Add(Me.ButtonHalt)
        Me.PanelMonitor.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMonitor.Location = New System.Drawing.Point(9, 193)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(116, 86)
        Me.PanelMonitor.TabIndex = 157
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.TabIndex = 156
        Me.Label11.Text = "Rate (mins)"
        '
        'ScanRate
        '
        Me.ScanRate.DecimalPlaces = 1
        Me.ScanRate.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScanRate.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ScanRate.Location = New System.Drawing.Point(8, 56)
        Me.ScanRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.ScanRate.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.ScanRate.Name = "ScanRate"
        Me.ScanRate.Size = New System.Drawing.Size(69, 21)
        Me.ScanRate.TabIndex = 155
        Me.ScanRate.Value = New Decimal(New Integer() {2, 0, 0, 65536})
        '
        'lblMonitor
        '
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitor.Location = New System.Drawing.Point(0, 0)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(116, 25)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonitor.Visible = False
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(83, 56)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(23, 23)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(83, 56)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 23)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 16)
        Me.Label4.TabIndex = 151
        Me.Label4.Text = "mA Output"
        '
        'mAOUT
        '
        Me.mAOUT.BackColor = System.Drawing.Color.Black
        Me.mAOUT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mAOUT.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mAOUT.ForeColor = System.Drawing.Color.SpringGreen
        Me.mAOUT.Location = New System.Drawing.Point(9, 153)
        Me.mAOUT.Name = "mAOUT"
        Me.mAOUT.Size = New System.Drawing.Size(110, 25)
        Me.mAOUT.TabIndex = 150
        Me.mAOUT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProcessData
        '
        Me.ProcessData.BackColor = System.Drawing.Color.Black
        Me.ProcessData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProcessData.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessData.ForeColor = System.Drawing.Color.SpringGreen
        Me.ProcessData.Location = New System.Drawing.Point(10, 98)
        Me.ProcessData.Name = "ProcessData"
        Me.ProcessData.Size = New System.Drawing.Size(110, 25)
        Me.ProcessData.TabIndex = 149
        Me.ProcessData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 82)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Process"
        '
        'ElectricalSiganl
        '
        Me.ElectricalSiganl.BackColor = System.Drawing.Color.Black
        Me.ElectricalSiganl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ElectricalSiganl.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElectricalSiganl.ForeColor = System.Drawing.Color.SpringGreen
        Me.ElectricalSiganl.Location = New System.Drawing.Point(10, 45)
        Me.ElectricalSiganl.Name = "ElectricalSiganl"
        Me.ElectricalSiganl.Size = New System.Drawing.Size(110, 25)
        Me.ElectricalSiganl.TabIndex = 146
        Me.ElectricalSiganl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 29)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "I/P  Signal"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 15)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "DATA"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator4, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.Warning, Me.Help, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(891, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.power26
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welco" & _
            "me screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuration to d" & _
            "evice." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configu" & _
            "ration from device."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current configur" & _
            "ation to a file."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a con" & _
            "figuration file into the editor."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'READPROCESS
        '
        Me.READPROCESS.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.READPROCESS.Enabled = False
        Me.READPROCESS.Image = My.Resources.Resources.teacherreading
        Me.READPROCESS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Size = New System.Drawing.Size(23, 22)
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data fr" & _
            "om device."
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily s" & _
            "ave the configuration."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporari" & _
            "ly saved configuration."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonScan
        '
        Me.ToolStripButtonScan.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonScan.Enabled = False
        Me.ToolStripButtonScan.Image = My.Resources.Resources.record8
        Me.ToolStripButtonScan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonScan.Name = "ToolStripButtonScan"
        Me.ToolStripButtonScan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripButtonScan.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonScan.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process d" & _
            "ata at an adjustable rate."
        '
        'Warning
        '
        Me.Warning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.Warning.BackColor = System.Drawing.Color.Red
        Me.Warning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Warning.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warning.ForeColor = System.Drawing.Color.Red
        Me.Warning.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(0, 22)
        Me.Warning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is out" & _
            " of sync."
        Me.Warning.Visible = False
        '
        'Help
        '
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.ForeColor = System.Drawing.Color.Black
        Me.Help.Image = My.Resources.Resources.question3
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(23, 22)
        Me.Help.Text = "? HELP"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document wh" & _
            "ich contains the instructions."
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
        'Timerscan
        '
        Me.Timerscan.Interval = 5000
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.ErrorSignal)
        Me.Panel2.Controls.Add(Me.lblUnits2)
        Me.Panel2.Controls.Add(Me.HighRange)
        Me.Panel2.Controls.Add(Me.LowRange)
        Me.Panel2.Controls.Add(Me.lblHighBandA)
        Me.Panel2.Controls.Add(Me.lblSetpointB)
        Me.Panel2.Controls.Add(Me.lblSetpointA)
        Me.Panel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(424, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(316, 286)
        Me.Panel2.TabIndex = 192
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(246, 20)
        Me.Label1.TabIndex = 257
        Me.Label1.Text = "OUTPUT Two Wire ( 4 to 20 ) mA"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ErrorSignal
        '
        Me.ErrorSignal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorSignal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorSignal.FormattingEnabled = True
        Me.ErrorSignal.Items.AddRange(New Object() {"DOWN SCALE", "UP SCALE"})
        Me.ErrorSignal.Location = New System.Drawing.Point(148, 158)
        Me.ErrorSignal.Name = "ErrorSignal"
        Me.ErrorSignal.Size = New System.Drawing.Size(139, 24)
        Me.ErrorSignal.TabIndex = 256
        '
        'lblUnits2
        '
        Me.lblUnits2.AutoSize = True
        Me.lblUnits2.Location = New System.Drawing.Point(164, 71)
        Me.lblUnits2.Name = "lblUnits2"
        Me.lblUnits2.Size = New System.Drawing.Size(26, 16)
        Me.lblUnits2.TabIndex = 255
        Me.lblUnits2.Text = "°C"
        '
        'HighRange
        '
        Me.HighRange.DecimalPlaces = 2
        Me.HighRange.Location = New System.Drawing.Point(29, 106)
        Me.HighRange.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HighRange.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.HighRange.Name = "HighRange"
        Me.HighRange.Size = New System.Drawing.Size(125, 23)
        Me.HighRange.TabIndex = 251
        Me.HighRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighRange.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'LowRange
        '
        Me.LowRange.DecimalPlaces = 2
        Me.LowRange.Location = New System.Drawing.Point(29, 69)
        Me.LowRange.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.LowRange.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LowRange.Name = "LowRange"
        Me.LowRange.Size = New System.Drawing.Size(125, 23)
        Me.LowRange.TabIndex = 245
        Me.LowRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHighBandA
        '
        Me.lblHighBandA.Location = New System.Drawing.Point(196, 108)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(102, 20)
        Me.lblHighBandA.TabIndex = 241
        Me.lblHighBandA.Text = "= 20 mA "
        '
        'lblSetpointB
        '
        Me.lblSetpointB.Location = New System.Drawing.Point(26, 162)
        Me.lblSetpointB.Name = "lblSetpointB"
        Me.lblSetpointB.Size = New System.Drawing.Size(116, 20)
        Me.lblSetpointB.TabIndex = 237
        Me.lblSetpointB.Text = "Burnout"
        '
        'lblSetpointA
        '
        Me.lblSetpointA.Location = New System.Drawing.Point(196, 71)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(94, 20)
        Me.lblSetpointA.TabIndex = 230
        Me.lblSetpointA.Text = "= 4 mA "
        '
        'Panelcal
        '
        Me.Panelcal.Controls.Add(Me.Panel7)
        Me.Panelcal.Controls.Add(Me.ButtonFactoryReset)
        Me.Panelcal.Controls.Add(Me.Panel9)
        Me.Panelcal.Controls.Add(Me.cmdReadCal)
        Me.Panelcal.Controls.Add(Me.ExitCal)
        Me.Panelcal.Location = New System.Drawing.Point(10, 328)
        Me.Panelcal.Name = "Panelcal"
        Me.Panelcal.Size = New System.Drawing.Size(877, 143)
        Me.Panelcal.TabIndex = 195
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Button1)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.txtCal200_0mV)
        Me.Panel7.Controls.Add(Me.txtCal0_0mV)
        Me.Panel7.Controls.Add(Me.ButtonCalmV)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(6, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(305, 113)
        Me.Panel7.TabIndex = 245
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(19, 55)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(155, 23)
        Me.Button1.TabIndex = 121
        Me.Button1.Text = "Self Cal  300R"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(131, 93)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(161, 16)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = " INPUT CALIBRATION"
        '
        'txtCal200_0mV
        '
        Me.txtCal200_0mV.BackColor = System.Drawing.Color.White
        Me.txtCal200_0mV.Location = New System.Drawing.Point(203, 55)
        Me.txtCal200_0mV.Name = "txtCal200_0mV"
        Me.txtCal200_0mV.ReadOnly = True
        Me.txtCal200_0mV.Size = New System.Drawing.Size(71, 20)
        Me.txtCal200_0mV.TabIndex = 117
        '
        'txtCal0_0mV
        '
        Me.txtCal0_0mV.BackColor = System.Drawing.Color.White
        Me.txtCal0_0mV.Location = New System.Drawing.Point(203, 26)
        Me.txtCal0_0mV.Name = "txtCal0_0mV"
        Me.txtCal0_0mV.ReadOnly = True
        Me.txtCal0_0mV.Size = New System.Drawing.Size(71, 20)
        Me.txtCal0_0mV.TabIndex = 116
        '
        'ButtonCalmV
        '
        Me.ButtonCalmV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCalmV.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalmV.Location = New System.Drawing.Point(19, 26)
        Me.ButtonCalmV.Name = "ButtonCalmV"
        Me.ButtonCalmV.Size = New System.Drawing.Size(155, 23)
        Me.ButtonCalmV.TabIndex = 110
        Me.ButtonCalmV.Text = "Self Cal  100R"
        Me.ButtonCalmV.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(752, 46)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(108, 41)
        Me.ButtonFactoryReset.TabIndex = 244
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label40)
        Me.Panel9.Controls.Add(Me.txtCalSample)
        Me.Panel9.Controls.Add(Me.ButtonPreset19_5mA_1)
        Me.Panel9.Controls.Add(Me.ButtonPreset4_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_19_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_4_0mA_1)
        Me.Panel9.Controls.Add(Me.ButtonCal19_5mA_1)
        Me.Panel9.Controls.Add(Me.ButtonCal4mA_1)
        Me.Panel9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(317, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(419, 113)
        Me.Panel9.TabIndex = 243
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(225, 93)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(178, 16)
        Me.Label40.TabIndex = 152
        Me.Label40.Text = " OUTPUT CALIBRATION"
        '
        'txtCalSample
        '
        Me.txtCalSample.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSample.ForeColor = System.Drawing.Color.Blue
        Me.txtCalSample.Location = New System.Drawing.Point(118, 32)
        Me.txtCalSample.Name = "txtCalSample"
        Me.txtCalSample.Size = New System.Drawing.Size(106, 32)
        Me.txtCalSample.TabIndex = 151
        Me.txtCalSample.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPreset19_5mA_1
        '
        Me.ButtonPreset19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset19_5mA_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset19_5mA_1.Location = New System.Drawing.Point(13, 53)
        Me.ButtonPreset19_5mA_1.Name = "ButtonPreset19_5mA_1"
        Me.ButtonPreset19_5mA_1.Size = New System.Drawing.Size(99, 23)
        Me.ButtonPreset19_5mA_1.TabIndex = 221
        Me.ButtonPreset19_5mA_1.Text = "SET 20 mA"
        Me.ButtonPreset19_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonPreset4_5mA_1
        '
        Me.ButtonPreset4_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset4_5mA_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset4_5mA_1.Location = New System.Drawing.Point(13, 32)
        Me.ButtonPreset4_5mA_1.Name = "ButtonPreset4_5mA_1"
        Me.ButtonPreset4_5mA_1.Size = New System.Drawing.Size(99, 20)
        Me.ButtonPreset4_5mA_1.TabIndex = 220
        Me.ButtonPreset4_5mA_1.Text = "SET 4 mA"
        Me.ButtonPreset4_5mA_1.UseVisualStyleBackColor = False
        '
        'TxtCalData_19_5mA_1
        '
        Me.TxtCalData_19_5mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_19_5mA_1.Location = New System.Drawing.Point(332, 52)
        Me.TxtCalData_19_5mA_1.Name = "TxtCalData_19_5mA_1"
        Me.TxtCalData_19_5mA_1.ReadOnly = True
        Me.TxtCalData_19_5mA_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_19_5mA_1.TabIndex = 148
        '
        'TxtCalData_4_0mA_1
        '
        Me.TxtCalData_4_0mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_4_0mA_1.Location = New System.Drawing.Point(332, 31)
        Me.TxtCalData_4_0mA_1.Name = "TxtCalData_4_0mA_1"
        Me.TxtCalData_4_0mA_1.ReadOnly = True
        Me.TxtCalData_4_0mA_1.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalData_4_0mA_1.TabIndex = 147
        '
        'ButtonCal19_5mA_1
        '
        Me.ButtonCal19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal19_5mA_1.Location = New System.Drawing.Point(230, 53)
        Me.ButtonCal19_5mA_1.Name = "ButtonCal19_5mA_1"
        Me.ButtonCal19_5mA_1.Size = New System.Drawing.Size(96, 20)
        Me.ButtonCal19_5mA_1.TabIndex = 144
        Me.ButtonCal19_5mA_1.Text = "20 mA CAL"
        Me.ButtonCal19_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonCal4mA_1
        '
        Me.ButtonCal4mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal4mA_1.Location = New System.Drawing.Point(230, 32)
        Me.ButtonCal4mA_1.Name = "ButtonCal4mA_1"
        Me.ButtonCal4mA_1.Size = New System.Drawing.Size(96, 20)
        Me.ButtonCal4mA_1.TabIndex = 143
        Me.ButtonCal4mA_1.Text = "4 mA CAL"
        Me.ButtonCal4mA_1.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.Location = New System.Drawing.Point(752, 3)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(108, 41)
        Me.cmdReadCal.TabIndex = 242
        Me.cmdReadCal.Text = "READ CALIBRATION"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(752, 93)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(107, 41)
        Me.ExitCal.TabIndex = 237
        Me.ExitCal.Text = "EXIT CALIBRATION"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 300
        '
        'Timer3
        '
        Me.Timer3.Interval = 300
        '
        'Timer4
        '
        Me.Timer4.Interval = 300
        '
        'Timer5
        '
        Me.Timer5.Interval = 300
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(164, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 16)
        Me.Label5.TabIndex = 258
        Me.Label5.Text = "°C"
        '
        'STA206P
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(891, 475)
        Me.Controls.Add(Me.Panelcal)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "STA206P"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "STA206P - Smart Temperature Probe"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.HighRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelcal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ElectricalSiganl As System.Windows.Forms.Label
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
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProcessData As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonScan As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblSetpointA As System.Windows.Forms.Label
    Friend WithEvents txtSignalRangeHigh As System.Windows.Forms.TextBox
    Friend WithEvents txtSignalRangeLow As System.Windows.Forms.TextBox
    Friend WithEvents lblSetpointB As System.Windows.Forms.Label
    Friend WithEvents lblHighBandA As System.Windows.Forms.Label
    Friend WithEvents LowRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents cboUnitsEdit As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblUnits1 As System.Windows.Forms.Label
    Friend WithEvents lblUnits2 As System.Windows.Forms.Label
    Friend WithEvents ErrorSignal As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mAOUT As System.Windows.Forms.Label
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panelcal As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCal200_0mV As System.Windows.Forms.TextBox
    Public WithEvents txtCal0_0mV As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCalmV As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset4_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_4_0mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4mA_1 As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
