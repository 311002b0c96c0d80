<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HTC_PROBE_FRM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HTC_PROBE_FRM))
        Me.DataSet1 = New System.Data.DataSet()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.filter = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SensorOffset = New System.Windows.Forms.NumericUpDown()
        Me.lblsensoroffset = New System.Windows.Forms.Label()
        Me.lblUnits1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboUnitsEdit = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboTypeEdit = New System.Windows.Forms.ComboBox()
        Me.txtSignalRangeHigh = New System.Windows.Forms.TextBox()
        Me.txtSignalRangeLow = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ColdJunction = New System.Windows.Forms.Label()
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
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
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
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.labelLiveCal = New System.Windows.Forms.Label()
        Me.cmdCal20mA = New System.Windows.Forms.Button()
        Me.cmdCal4mA = New System.Windows.Forms.Button()
        Me.lblUnits3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ErrorSignal = New System.Windows.Forms.ComboBox()
        Me.lblUnits2 = New System.Windows.Forms.Label()
        Me.HighRange = New System.Windows.Forms.NumericUpDown()
        Me.LowRange = New System.Windows.Forms.NumericUpDown()
        Me.lblHighBandA = New System.Windows.Forms.Label()
        Me.lblSetpointB = New System.Windows.Forms.Label()
        Me.lblSetpointA = New System.Windows.Forms.Label()
        Me.PrintPanel = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtserialNumber = New System.Windows.Forms.TextBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.PanelMonitor.SuspendLayout()
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.HighRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PrintPanel.SuspendLayout()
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
        Me.Panel1.Controls.Add(Me.filter)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.SensorOffset)
        Me.Panel1.Controls.Add(Me.lblsensoroffset)
        Me.Panel1.Controls.Add(Me.lblUnits1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.cboUnitsEdit)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboTypeEdit)
        Me.Panel1.Controls.Add(Me.txtSignalRangeHigh)
        Me.Panel1.Controls.Add(Me.txtSignalRangeLow)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(10, 35)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(333, 339)
        Me.Panel1.TabIndex = 182
        '
        'filter
        '
        Me.filter.Location = New System.Drawing.Point(249, 265)
        Me.filter.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.filter.Name = "filter"
        Me.filter.Size = New System.Drawing.Size(59, 22)
        Me.filter.TabIndex = 239
        Me.filter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(29, 267)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(116, 16)
        Me.Label7.TabIndex = 238
        Me.Label7.Text = "Filter (seconds)"
        '
        'SensorOffset
        '
        Me.SensorOffset.DecimalPlaces = 2
        Me.SensorOffset.Location = New System.Drawing.Point(226, 216)
        Me.SensorOffset.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.SensorOffset.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.SensorOffset.Name = "SensorOffset"
        Me.SensorOffset.Size = New System.Drawing.Size(82, 22)
        Me.SensorOffset.TabIndex = 237
        Me.SensorOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblsensoroffset
        '
        Me.lblsensoroffset.AutoSize = True
        Me.lblsensoroffset.Location = New System.Drawing.Point(28, 218)
        Me.lblsensoroffset.Name = "lblsensoroffset"
        Me.lblsensoroffset.Size = New System.Drawing.Size(172, 16)
        Me.lblsensoroffset.TabIndex = 236
        Me.lblsensoroffset.Text = "Sensor offset correction"
        '
        'lblUnits1
        '
        Me.lblUnits1.AutoSize = True
        Me.lblUnits1.Location = New System.Drawing.Point(285, 171)
        Me.lblUnits1.Name = "lblUnits1"
        Me.lblUnits1.Size = New System.Drawing.Size(23, 16)
        Me.lblUnits1.TabIndex = 226
        Me.lblUnits1.Text = "°C"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(26, 138)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 16)
        Me.Label8.TabIndex = 225
        Me.Label8.Text = "Full Working Range"
        '
        'cboUnitsEdit
        '
        Me.cboUnitsEdit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitsEdit.FormattingEnabled = True
        Me.cboUnitsEdit.Items.AddRange(New Object() {"° C", "° F", ".", "."})
        Me.cboUnitsEdit.Location = New System.Drawing.Point(183, 85)
        Me.cboUnitsEdit.Name = "cboUnitsEdit"
        Me.cboUnitsEdit.Size = New System.Drawing.Size(125, 24)
        Me.cboUnitsEdit.TabIndex = 224
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 16)
        Me.Label3.TabIndex = 223
        Me.Label3.Text = "Select Units"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 16)
        Me.Label1.TabIndex = 222
        Me.Label1.Text = "Thermocouple Type"
        '
        'cboTypeEdit
        '
        Me.cboTypeEdit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypeEdit.FormattingEnabled = True
        Me.cboTypeEdit.Items.AddRange(New Object() {" K ", " J", " E", " N", " T", " R", " S"})
        Me.cboTypeEdit.Location = New System.Drawing.Point(201, 37)
        Me.cboTypeEdit.Name = "cboTypeEdit"
        Me.cboTypeEdit.Size = New System.Drawing.Size(106, 24)
        Me.cboTypeEdit.TabIndex = 221
        '
        'txtSignalRangeHigh
        '
        Me.txtSignalRangeHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeHigh.Location = New System.Drawing.Point(183, 165)
        Me.txtSignalRangeHigh.Name = "txtSignalRangeHigh"
        Me.txtSignalRangeHigh.ReadOnly = True
        Me.txtSignalRangeHigh.Size = New System.Drawing.Size(93, 22)
        Me.txtSignalRangeHigh.TabIndex = 220
        Me.txtSignalRangeHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSignalRangeLow
        '
        Me.txtSignalRangeLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeLow.Location = New System.Drawing.Point(52, 165)
        Me.txtSignalRangeLow.Name = "txtSignalRangeLow"
        Me.txtSignalRangeLow.ReadOnly = True
        Me.txtSignalRangeLow.Size = New System.Drawing.Size(89, 22)
        Me.txtSignalRangeLow.TabIndex = 219
        Me.txtSignalRangeLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(147, 168)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 16)
        Me.Label16.TabIndex = 197
        Me.Label16.Text = "to"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "INPUT"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.ColdJunction)
        Me.Panel3.Controls.Add(Me.PanelMonitor)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.mAOUT)
        Me.Panel3.Controls.Add(Me.ProcessData)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.ElectricalSiganl)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(674, 36)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(205, 338)
        Me.Panel3.TabIndex = 185
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(103, 16)
        Me.Label12.TabIndex = 160
        Me.Label12.Text = "Cold Junction"
        '
        'ColdJunction
        '
        Me.ColdJunction.BackColor = System.Drawing.Color.Black
        Me.ColdJunction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ColdJunction.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColdJunction.ForeColor = System.Drawing.Color.SpringGreen
        Me.ColdJunction.Location = New System.Drawing.Point(9, 100)
        Me.ColdJunction.Name = "ColdJunction"
        Me.ColdJunction.Size = New System.Drawing.Size(177, 25)
        Me.ColdJunction.TabIndex = 159
        Me.ColdJunction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.PanelMonitor.Location = New System.Drawing.Point(3, 240)
        Me.PanelMonitor.Name = "PanelMonitor"
        Me.PanelMonitor.Size = New System.Drawing.Size(197, 94)
        Me.PanelMonitor.TabIndex = 158
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 29)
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
        Me.ScanRate.Location = New System.Drawing.Point(97, 27)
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
        Me.lblMonitor.Location = New System.Drawing.Point(3, 4)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(105, 25)
        Me.lblMonitor.TabIndex = 152
        Me.lblMonitor.Text = "Record"
        Me.lblMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMonitor.Visible = False
        '
        'ButtonScreen
        '
        Me.ButtonScreen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonScreen.Image = Global.SysaRex.My.Resources.Resources.player4
        Me.ButtonScreen.Location = New System.Drawing.Point(171, 27)
        Me.ButtonScreen.Name = "ButtonScreen"
        Me.ButtonScreen.Size = New System.Drawing.Size(23, 23)
        Me.ButtonScreen.TabIndex = 1
        Me.ButtonScreen.UseVisualStyleBackColor = False
        '
        'ButtonHalt
        '
        Me.ButtonHalt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonHalt.Image = Global.SysaRex.My.Resources.Resources._stop
        Me.ButtonHalt.Location = New System.Drawing.Point(171, 28)
        Me.ButtonHalt.Name = "ButtonHalt"
        Me.ButtonHalt.Size = New System.Drawing.Size(23, 23)
        Me.ButtonHalt.TabIndex = 0
        Me.ButtonHalt.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 183)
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
        Me.mAOUT.Location = New System.Drawing.Point(9, 200)
        Me.mAOUT.Name = "mAOUT"
        Me.mAOUT.Size = New System.Drawing.Size(177, 25)
        Me.mAOUT.TabIndex = 150
        Me.mAOUT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProcessData
        '
        Me.ProcessData.BackColor = System.Drawing.Color.Black
        Me.ProcessData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProcessData.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessData.ForeColor = System.Drawing.Color.SpringGreen
        Me.ProcessData.Location = New System.Drawing.Point(9, 150)
        Me.ProcessData.Name = "ProcessData"
        Me.ProcessData.Size = New System.Drawing.Size(177, 25)
        Me.ProcessData.TabIndex = 149
        Me.ProcessData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(15, 133)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(103, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Process"
        '
        'ElectricalSiganl
        '
        Me.ElectricalSiganl.BackColor = System.Drawing.Color.Black
        Me.ElectricalSiganl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ElectricalSiganl.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElectricalSiganl.ForeColor = System.Drawing.Color.SpringGreen
        Me.ElectricalSiganl.Location = New System.Drawing.Point(9, 50)
        Me.ElectricalSiganl.Name = "ElectricalSiganl"
        Me.ElectricalSiganl.Size = New System.Drawing.Size(177, 25)
        Me.ElectricalSiganl.TabIndex = 146
        Me.ElectricalSiganl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(15, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "I/P  Signal"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 14)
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.ToolStripButtonScan, Me.Warning, Me.Help})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(891, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = Global.SysaRex.My.Resources.Resources.power26
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome sc" & _
            "reen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Image = Global.SysaRex.My.Resources.Resources.download61
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configu" & _
            "ration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.ToolStripButtonRead.Image = Global.SysaRex.My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve" & _
            " configuration from device."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = Global.SysaRex.My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the curre" & _
            "nt configuration to a file."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = Global.SysaRex.My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a config" & _
            "uration file into the editor."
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
        Me.READPROCESS.Image = Global.SysaRex.My.Resources.Resources.teacherreading
        Me.READPROCESS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Size = New System.Drawing.Size(23, 22)
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data fro" & _
            "m device."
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
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily sa" & _
            "ve the configuration."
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
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load tempor" & _
            "arily saved configuration."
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
        Me.ToolStripButtonScan.Image = Global.SysaRex.My.Resources.Resources.record8
        Me.ToolStripButtonScan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonScan.Name = "ToolStripButtonScan"
        Me.ToolStripButtonScan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripButtonScan.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonScan.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButtonScan.ToolTipText = "Record" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Records process dat" & _
            "a at an adjustable rate."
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
        Me.Warning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is ou" & _
            "t of sync."
        '
        'Help
        '
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.ForeColor = System.Drawing.Color.Black
        Me.Help.Image = Global.SysaRex.My.Resources.Resources.question3
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(23, 22)
        Me.Help.Text = "? HELP"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document whi" & _
            "ch contains the instructions."
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 5000
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.labelLiveCal)
        Me.Panel2.Controls.Add(Me.cmdCal20mA)
        Me.Panel2.Controls.Add(Me.cmdCal4mA)
        Me.Panel2.Controls.Add(Me.lblUnits3)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.ErrorSignal)
        Me.Panel2.Controls.Add(Me.lblUnits2)
        Me.Panel2.Controls.Add(Me.HighRange)
        Me.Panel2.Controls.Add(Me.LowRange)
        Me.Panel2.Controls.Add(Me.lblHighBandA)
        Me.Panel2.Controls.Add(Me.lblSetpointB)
        Me.Panel2.Controls.Add(Me.lblSetpointA)
        Me.Panel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(358, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(310, 234)
        Me.Panel2.TabIndex = 192
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(236, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 17)
        Me.Label9.TabIndex = 262
        Me.Label9.Text = "Range"
        '
        'labelLiveCal
        '
        Me.labelLiveCal.Location = New System.Drawing.Point(236, 47)
        Me.labelLiveCal.Name = "labelLiveCal"
        Me.labelLiveCal.Size = New System.Drawing.Size(61, 17)
        Me.labelLiveCal.TabIndex = 261
        Me.labelLiveCal.Text = "Active"
        '
        'cmdCal20mA
        '
        Me.cmdCal20mA.Location = New System.Drawing.Point(232, 129)
        Me.cmdCal20mA.Name = "cmdCal20mA"
        Me.cmdCal20mA.Size = New System.Drawing.Size(65, 24)
        Me.cmdCal20mA.TabIndex = 260
        Me.cmdCal20mA.Text = "High"
        Me.cmdCal20mA.UseVisualStyleBackColor = True
        '
        'cmdCal4mA
        '
        Me.cmdCal4mA.Location = New System.Drawing.Point(232, 88)
        Me.cmdCal4mA.Name = "cmdCal4mA"
        Me.cmdCal4mA.Size = New System.Drawing.Size(65, 24)
        Me.cmdCal4mA.TabIndex = 259
        Me.cmdCal4mA.Text = "Low"
        Me.cmdCal4mA.UseVisualStyleBackColor = True
        '
        'lblUnits3
        '
        Me.lblUnits3.AutoSize = True
        Me.lblUnits3.Location = New System.Drawing.Point(126, 133)
        Me.lblUnits3.Name = "lblUnits3"
        Me.lblUnits3.Size = New System.Drawing.Size(26, 16)
        Me.lblUnits3.TabIndex = 258
        Me.lblUnits3.Text = "°C"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(246, 20)
        Me.Label6.TabIndex = 257
        Me.Label6.Text = "OUTPUT Two Wire (4 to 20) mA"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ErrorSignal
        '
        Me.ErrorSignal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorSignal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorSignal.FormattingEnabled = True
        Me.ErrorSignal.Items.AddRange(New Object() {"DOWN SCALE", "UP SCALE"})
        Me.ErrorSignal.Location = New System.Drawing.Point(158, 178)
        Me.ErrorSignal.Name = "ErrorSignal"
        Me.ErrorSignal.Size = New System.Drawing.Size(139, 24)
        Me.ErrorSignal.TabIndex = 256
        '
        'lblUnits2
        '
        Me.lblUnits2.AutoSize = True
        Me.lblUnits2.Location = New System.Drawing.Point(126, 92)
        Me.lblUnits2.Name = "lblUnits2"
        Me.lblUnits2.Size = New System.Drawing.Size(26, 16)
        Me.lblUnits2.TabIndex = 255
        Me.lblUnits2.Text = "°C"
        '
        'HighRange
        '
        Me.HighRange.DecimalPlaces = 1
        Me.HighRange.Location = New System.Drawing.Point(17, 131)
        Me.HighRange.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HighRange.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.HighRange.Name = "HighRange"
        Me.HighRange.Size = New System.Drawing.Size(103, 23)
        Me.HighRange.TabIndex = 251
        Me.HighRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighRange.Value = New Decimal(New Integer() {1000, 0, 0, 65536})
        '
        'LowRange
        '
        Me.LowRange.DecimalPlaces = 1
        Me.LowRange.Location = New System.Drawing.Point(17, 88)
        Me.LowRange.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.LowRange.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LowRange.Name = "LowRange"
        Me.LowRange.Size = New System.Drawing.Size(103, 23)
        Me.LowRange.TabIndex = 245
        Me.LowRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHighBandA
        '
        Me.lblHighBandA.Location = New System.Drawing.Point(158, 133)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(75, 20)
        Me.lblHighBandA.TabIndex = 241
        Me.lblHighBandA.Text = "= 20 mA"
        '
        'lblSetpointB
        '
        Me.lblSetpointB.Location = New System.Drawing.Point(18, 180)
        Me.lblSetpointB.Name = "lblSetpointB"
        Me.lblSetpointB.Size = New System.Drawing.Size(116, 20)
        Me.lblSetpointB.TabIndex = 237
        Me.lblSetpointB.Text = "Burnout"
        '
        'lblSetpointA
        '
        Me.lblSetpointA.Location = New System.Drawing.Point(158, 90)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(75, 20)
        Me.lblSetpointA.TabIndex = 230
        Me.lblSetpointA.Text = "= 4 mA"
        '
        'PrintPanel
        '
        Me.PrintPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PrintPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrintPanel.Controls.Add(Me.Label5)
        Me.PrintPanel.Controls.Add(Me.txtserialNumber)
        Me.PrintPanel.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintPanel.Location = New System.Drawing.Point(358, 276)
        Me.PrintPanel.Name = "PrintPanel"
        Me.PrintPanel.Size = New System.Drawing.Size(310, 98)
        Me.PrintPanel.TabIndex = 194
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(262, 20)
        Me.Label5.TabIndex = 258
        Me.Label5.Text = "TAG NUMBER"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtserialNumber
        '
        Me.txtserialNumber.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtserialNumber.Location = New System.Drawing.Point(24, 44)
        Me.txtserialNumber.Name = "txtserialNumber"
        Me.txtserialNumber.Size = New System.Drawing.Size(252, 23)
        Me.txtserialNumber.TabIndex = 0
        Me.txtserialNumber.Text = "******"
        Me.txtserialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PrintDocument1
        '
        '
        'Timer2
        '
        '
        'Timer3
        '
        '
        'Timer4
        '
        '
        'Timer5
        '
        '
        'HTC_PROBE_FRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(891, 385)
        Me.Controls.Add(Me.PrintPanel)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "HTC_PROBE_FRM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HTC_PROBE"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.PanelMonitor.ResumeLayout(False)
        CType(Me.ScanRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.HighRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PrintPanel.ResumeLayout(False)
        Me.PrintPanel.PerformLayout()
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboTypeEdit As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblUnits1 As System.Windows.Forms.Label
    Friend WithEvents lblUnits2 As System.Windows.Forms.Label
    Friend WithEvents ErrorSignal As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mAOUT As System.Windows.Forms.Label
    Friend WithEvents PanelMonitor As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScanRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMonitor As System.Windows.Forms.Label
    Friend WithEvents ButtonScreen As System.Windows.Forms.Button
    Friend WithEvents ButtonHalt As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PrintPanel As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtserialNumber As System.Windows.Forms.TextBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents SensorOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblsensoroffset As System.Windows.Forms.Label
    Friend WithEvents lblUnits3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdCal4mA As System.Windows.Forms.Button
    Friend WithEvents cmdCal20mA As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents labelLiveCal As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ColdJunction As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
End Class
