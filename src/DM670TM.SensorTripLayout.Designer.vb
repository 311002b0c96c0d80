Partial Class DM670TM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(74, 41)
        Me.ButtonFactoryReset.TabIndex = 240
        Me.ButtonFactoryReset.Text = "FCTRY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmdReadCal.Location = New System.Drawing.Point(868, 4)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(74, 41)
        Me.cmdReadCal.TabIndex = 238
        Me.cmdReadCal.Text = "READ CAL"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ExitCal.Location = New System.Drawing.Point(948, 4)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(74, 41)
        Me.ExitCal.TabIndex = 237
        Me.ExitCal.Text = "EXIT CAL"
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Sensor)
        Me.TabControl1.Controls.Add(Me.Trip)
        Me.TabControl1.Controls.Add(Me.DisplayMode)
        Me.TabControl1.Controls.Add(Me.AdvancedMessage)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(4, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(952, 484)
        Me.TabControl1.TabIndex = 194
        '
        'Sensor
        '
        Me.Sensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Sensor.Controls.Add(Me.PanelSensorConfig)
        Me.Sensor.Controls.Add(Me.Panel10)
        Me.Sensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sensor.Location = New System.Drawing.Point(4, 25)
        Me.Sensor.Name = "Sensor"
        Me.Sensor.Padding = New System.Windows.Forms.Padding(3)
        Me.Sensor.Size = New System.Drawing.Size(944, 455)
        Me.Sensor.TabIndex = 0
        Me.Sensor.Text = "Sensor Options"
        '
        'PanelSensorConfig
        '
        Me.PanelSensorConfig.Controls.Add(Me.Label30)
        Me.PanelSensorConfig.Controls.Add(Me.GroupBox1)
        Me.PanelSensorConfig.Controls.Add(Me.Label28)
        Me.PanelSensorConfig.Controls.Add(Me.txtSignalRangeLow_F)
        Me.PanelSensorConfig.Controls.Add(Me.txtSignalRangeHigh_F)
        Me.PanelSensorConfig.Controls.Add(Me.Label29)
        Me.PanelSensorConfig.Controls.Add(Me.ButtonConDiagram)
        Me.PanelSensorConfig.Controls.Add(Me.Label10)
        Me.PanelSensorConfig.Controls.Add(Me.Label16)
        Me.PanelSensorConfig.Controls.Add(Me.Label12)
        Me.PanelSensorConfig.Controls.Add(Me.txtSignalRangeLow)
        Me.PanelSensorConfig.Controls.Add(Me.txtSignalRangeHigh)
        Me.PanelSensorConfig.Controls.Add(Me.SensorOffset_degF)
        Me.PanelSensorConfig.Controls.Add(Me.LBLtITLE)
        Me.PanelSensorConfig.Controls.Add(Me.LabelOffset)
        Me.PanelSensorConfig.Controls.Add(Me.Label4)
        Me.PanelSensorConfig.Controls.Add(Me.SensorOffset)
        Me.PanelSensorConfig.Controls.Add(Me.Label7)
        Me.PanelSensorConfig.Controls.Add(Me.cmdTC)
        Me.PanelSensorConfig.Controls.Add(Me.Label8)
        Me.PanelSensorConfig.Controls.Add(Me.cmdRTD)
        Me.PanelSensorConfig.Controls.Add(Me.cboRTD)
        Me.PanelSensorConfig.Controls.Add(Me.cboTC)
        Me.PanelSensorConfig.Location = New System.Drawing.Point(11, 6)
        Me.PanelSensorConfig.Name = "PanelSensorConfig"
        Me.PanelSensorConfig.Size = New System.Drawing.Size(926, 254)
        Me.PanelSensorConfig.TabIndex = 389
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(353, 150)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(203, 20)
        Me.Label30.TabIndex = 391
        Me.Label30.Text = "On Sensor Fail :"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.RadioButtonSensorHigh)
        Me.GroupBox1.Controls.Add(Me.RadioButtonSensorLow)
        Me.GroupBox1.Location = New System.Drawing.Point(353, 169)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 44)
        Me.GroupBox1.TabIndex = 392
        Me.GroupBox1.TabStop = False
        '
        'RadioButtonSensorHigh
        '
        Me.RadioButtonSensorHigh.AutoSize = True
        Me.RadioButtonSensorHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSensorHigh.Location = New System.Drawing.Point(125, 14)
        Me.RadioButtonSensorHigh.Name = "RadioButtonSensorHigh"
        Me.RadioButtonSensorHigh.Size = New System.Drawing.Size(117, 22)
        Me.RadioButtonSensorHigh.TabIndex = 390
        Me.RadioButtonSensorHigh.TabStop = True
        Me.RadioButtonSensorHigh.Text = "Sensor - High"
        Me.RadioButtonSensorHigh.UseVisualStyleBackColor = True
        '
        'RadioButtonSensorLow
        '
        Me.RadioButtonSensorLow.AutoSize = True
        Me.RadioButtonSensorLow.Checked = True
        Me.RadioButtonSensorLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonSensorLow.Location = New System.Drawing.Point(3, 14)
        Me.RadioButtonSensorLow.Name = "RadioButtonSensorLow"
        Me.RadioButtonSensorLow.Size = New System.Drawing.Size(115, 22)
        Me.RadioButtonSensorLow.TabIndex = 195
        Me.RadioButtonSensorLow.TabStop = True
        Me.RadioButtonSensorLow.Text = "Sensor - Low"
        Me.RadioButtonSensorLow.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label28.Location = New System.Drawing.Point(121, 183)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(47, 22)
        Me.Label28.TabIndex = 276
        Me.Label28.Text = "to"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSignalRangeLow_F
        '
        Me.txtSignalRangeLow_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeLow_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSignalRangeLow_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSignalRangeLow_F.Location = New System.Drawing.Point(30, 185)
        Me.txtSignalRangeLow_F.Name = "txtSignalRangeLow_F"
        Me.txtSignalRangeLow_F.ReadOnly = True
        Me.txtSignalRangeLow_F.Size = New System.Drawing.Size(85, 21)
        Me.txtSignalRangeLow_F.TabIndex = 277
        Me.txtSignalRangeLow_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSignalRangeHigh_F
        '
        Me.txtSignalRangeHigh_F.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeHigh_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSignalRangeHigh_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSignalRangeHigh_F.Location = New System.Drawing.Point(174, 185)
        Me.txtSignalRangeHigh_F.Name = "txtSignalRangeHigh_F"
        Me.txtSignalRangeHigh_F.ReadOnly = True
        Me.txtSignalRangeHigh_F.Size = New System.Drawing.Size(82, 21)
        Me.txtSignalRangeHigh_F.TabIndex = 278
        Me.txtSignalRangeHigh_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(27, 153)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(229, 20)
        Me.Label29.TabIndex = 279
        Me.Label29.Text = "Full Working Range in °F:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ButtonConDiagram
        '
        Me.ButtonConDiagram.BackColor = System.Drawing.Color.Gainsboro
        Me.ButtonConDiagram.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonConDiagram.Location = New System.Drawing.Point(108, 14)
        Me.ButtonConDiagram.Name = "ButtonConDiagram"
        Me.ButtonConDiagram.Size = New System.Drawing.Size(169, 25)
        Me.ButtonConDiagram.TabIndex = 275
        Me.ButtonConDiagram.Text = "Connection Diagram"
        Me.ButtonConDiagram.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label10.Location = New System.Drawing.Point(810, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 20)
        Me.Label10.TabIndex = 272
        Me.Label10.Text = "°F"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label16.Location = New System.Drawing.Point(121, 118)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 22)
        Me.Label16.TabIndex = 254
        Me.Label16.Text = "to"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(813, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(30, 20)
        Me.Label12.TabIndex = 273
        Me.Label12.Text = "°C (K)"
        '
        'txtSignalRangeLow
        '
        Me.txtSignalRangeLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeLow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSignalRangeLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSignalRangeLow.Location = New System.Drawing.Point(30, 120)
        Me.txtSignalRangeLow.Name = "txtSignalRangeLow"
        Me.txtSignalRangeLow.ReadOnly = True
        Me.txtSignalRangeLow.Size = New System.Drawing.Size(85, 21)
        Me.txtSignalRangeLow.TabIndex = 255
        Me.txtSignalRangeLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSignalRangeHigh
        '
        Me.txtSignalRangeHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeHigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSignalRangeHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSignalRangeHigh.Location = New System.Drawing.Point(174, 120)
        Me.txtSignalRangeHigh.Name = "txtSignalRangeHigh"
        Me.txtSignalRangeHigh.ReadOnly = True
        Me.txtSignalRangeHigh.Size = New System.Drawing.Size(82, 21)
        Me.txtSignalRangeHigh.TabIndex = 256
        Me.txtSignalRangeHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SensorOffset_degF
        '
        Me.SensorOffset_degF.BackColor = System.Drawing.Color.Gainsboro
        Me.SensorOffset_degF.DecimalPlaces = 2
        Me.SensorOffset_degF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorOffset_degF.ForeColor = System.Drawing.Color.Black
        Me.SensorOffset_degF.Location = New System.Drawing.Point(725, 120)
        Me.SensorOffset_degF.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.SensorOffset_degF.Minimum = New Decimal(New Integer() {18, 0, 0, -2147483648})
        Me.SensorOffset_degF.Name = "SensorOffset_degF"
        Me.SensorOffset_degF.Size = New System.Drawing.Size(82, 22)
        Me.SensorOffset_degF.TabIndex = 271
        Me.SensorOffset_degF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LBLtITLE
        '
        Me.LBLtITLE.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LBLtITLE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBLtITLE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBLtITLE.ForeColor = System.Drawing.Color.Black
        Me.LBLtITLE.Location = New System.Drawing.Point(30, 44)
        Me.LBLtITLE.Name = "LBLtITLE"
        Me.LBLtITLE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBLtITLE.Size = New System.Drawing.Size(226, 33)
        Me.LBLtITLE.TabIndex = 257
        Me.LBLtITLE.Text = "  "
        Me.LBLtITLE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelOffset
        '
        Me.LabelOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOffset.Location = New System.Drawing.Point(722, 17)
        Me.LabelOffset.Name = "LabelOffset"
        Me.LabelOffset.Size = New System.Drawing.Size(173, 20)
        Me.LabelOffset.TabIndex = 270
        Me.LabelOffset.Text = "Sensor Offset:"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(229, 20)
        Me.Label4.TabIndex = 258
        Me.Label4.Text = "Full Working Range in °C:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'SensorOffset
        '
        Me.SensorOffset.DecimalPlaces = 2
        Me.SensorOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorOffset.Location = New System.Drawing.Point(725, 50)
        Me.SensorOffset.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SensorOffset.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.SensorOffset.Name = "SensorOffset"
        Me.SensorOffset.Size = New System.Drawing.Size(82, 22)
        Me.SensorOffset.TabIndex = 269
        Me.SensorOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(353, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(203, 20)
        Me.Label7.TabIndex = 259
        Me.Label7.Text = "Select  Sensor Type:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmdTC
        '
        Me.cmdTC.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmdTC.Location = New System.Drawing.Point(353, 116)
        Me.cmdTC.Name = "cmdTC"
        Me.cmdTC.Size = New System.Drawing.Size(120, 27)
        Me.cmdTC.TabIndex = 268
        Me.cmdTC.Text = "Thermocouple"
        Me.cmdTC.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(27, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 20)
        Me.Label8.TabIndex = 260
        Me.Label8.Text = "Sensor:"
        '
        'cmdRTD
        '
        Me.cmdRTD.BackColor = System.Drawing.Color.Gainsboro
        Me.cmdRTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmdRTD.Location = New System.Drawing.Point(353, 46)
        Me.cmdRTD.Name = "cmdRTD"
        Me.cmdRTD.Size = New System.Drawing.Size(120, 27)
        Me.cmdRTD.TabIndex = 267
        Me.cmdRTD.Text = "Rtd"
        Me.cmdRTD.UseVisualStyleBackColor = False
        '
        'cboRTD
        '
        Me.cboRTD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRTD.FormattingEnabled = True
        Me.cboRTD.Items.AddRange(New Object() {"PT100", "NI100", "NI120", "CU53", "CU100", ""})
        Me.cboRTD.Location = New System.Drawing.Point(521, 49)
        Me.cboRTD.Name = "cboRTD"
        Me.cboRTD.Size = New System.Drawing.Size(148, 24)
        Me.cboRTD.TabIndex = 265
        '
        'cboTC
        '
        Me.cboTC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTC.FormattingEnabled = True
        Me.cboTC.Items.AddRange(New Object() {"Type_K", "Type_J", "Type_N", "Type_E", "Type_T", "Type_R", "Type_S", "Type_L", "Type_U", "Type_B", "Type_C", "Type_D", "Type_G", "Library"})
        Me.cboTC.Location = New System.Drawing.Point(521, 119)
        Me.cboTC.Name = "cboTC"
        Me.cboTC.Size = New System.Drawing.Size(148, 24)
        Me.cboTC.TabIndex = 266
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.LightCyan
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.PanelPreset)
        Me.Panel10.Controls.Add(Me.PresetInput)
        Me.Panel10.Location = New System.Drawing.Point(12, 273)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(926, 83)
        Me.Panel10.TabIndex = 388
        '
        'PanelPreset
        '
        Me.PanelPreset.Controls.Add(Me.Label51)
        Me.PanelPreset.Controls.Add(Me.Label42)
        Me.PanelPreset.Controls.Add(Me.PresetSensorF)
        Me.PanelPreset.Controls.Add(Me.presetSensorC)
        Me.PanelPreset.Location = New System.Drawing.Point(270, 3)
        Me.PanelPreset.Name = "PanelPreset"
        Me.PanelPreset.Size = New System.Drawing.Size(651, 75)
        Me.PanelPreset.TabIndex = 330
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label51.Location = New System.Drawing.Point(182, 40)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(28, 20)
        Me.Label51.TabIndex = 275
        Me.Label51.Text = "°F"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(180, 12)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(40, 20)
        Me.Label42.TabIndex = 274
        Me.Label42.Text = "°C (K)"
        '
        'PresetSensorF
        '
        Me.PresetSensorF.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PresetSensorF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PresetSensorF.DecimalPlaces = 2
        Me.PresetSensorF.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetSensorF.ForeColor = System.Drawing.Color.Black
        Me.PresetSensorF.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.PresetSensorF.Location = New System.Drawing.Point(58, 40)
        Me.PresetSensorF.Maximum = New Decimal(New Integer() {9032, 0, 0, 0})
        Me.PresetSensorF.Minimum = New Decimal(New Integer() {486, 0, 0, -2147483648})
        Me.PresetSensorF.Name = "PresetSensorF"
        Me.PresetSensorF.Size = New System.Drawing.Size(116, 22)
        Me.PresetSensorF.TabIndex = 266
        Me.PresetSensorF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PresetSensorF.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'presetSensorC
        '
        Me.presetSensorC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.presetSensorC.DecimalPlaces = 1
        Me.presetSensorC.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.presetSensorC.ForeColor = System.Drawing.Color.Black
        Me.presetSensorC.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.presetSensorC.Location = New System.Drawing.Point(58, 12)
        Me.presetSensorC.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.presetSensorC.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.presetSensorC.Name = "presetSensorC"
        Me.presetSensorC.Size = New System.Drawing.Size(116, 22)
        Me.presetSensorC.TabIndex = 265
        Me.presetSensorC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PresetInput
        '
        Me.PresetInput.AutoSize = True
        Me.PresetInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetInput.ForeColor = System.Drawing.Color.Black
        Me.PresetInput.Location = New System.Drawing.Point(34, 15)
        Me.PresetInput.Name = "PresetInput"
        Me.PresetInput.Size = New System.Drawing.Size(219, 20)
        Me.PresetInput.TabIndex = 329
        Me.PresetInput.Text = "Preset Sensor Signal to Setpoint"
        Me.PresetInput.UseVisualStyleBackColor = True
        '
        'Trip
        '
        Me.Trip.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Trip.Controls.Add(Me.PictureBoxRlyKeyDiaLatched)
        Me.Trip.Controls.Add(Me.LabelRly2Dia)
        Me.Trip.Controls.Add(Me.LabelRly1Dia)
        Me.Trip.Controls.Add(Me.LabelRlyKeyDia)
        Me.Trip.Controls.Add(Me.Panelrelayb)
        Me.Trip.Controls.Add(Me.Label86)
        Me.Trip.Controls.Add(Me.cboRelay_B_Action)
        Me.Trip.Controls.Add(Me.cboRelay_A_Action)
        Me.Trip.Controls.Add(Me.PanelrelayA)
        Me.Trip.Controls.Add(Me.ResetLatchedRelays)
        Me.Trip.Controls.Add(Me.Label61)
        Me.Trip.Controls.Add(Me.PictureBoxRly2Dia)
        Me.Trip.Controls.Add(Me.PictureBoxRly1Dia)
        Me.Trip.Controls.Add(Me.PictureBoxRlyKeyDia)
        Me.Trip.Location = New System.Drawing.Point(4, 25)
        Me.Trip.Name = "Trip"
        Me.Trip.Size = New System.Drawing.Size(944, 455)
        Me.Trip.TabIndex = 4
        Me.Trip.Text = "Relay Options"
        '
        'PictureBoxRlyKeyDiaLatched
        '
        Me.PictureBoxRlyKeyDiaLatched.Image = My.Resources.Resources.rly_dia_lat_key
        Me.PictureBoxRlyKeyDiaLatched.Location = New System.Drawing.Point(420, 392)
        Me.PictureBoxRlyKeyDiaLatched.Name = "PictureBoxRlyKeyDiaLatched"
        Me.PictureBoxRlyKeyDiaLatched.Size = New System.Drawing.Size(112, 60)
        Me.PictureBoxRlyKeyDiaLatched.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRlyKeyDiaLatched.TabIndex = 396
        Me.PictureBoxRlyKeyDiaLatched.TabStop = False
        '
        'LabelRly2Dia
        '
        Me.LabelRly2Dia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRly2Dia.Location = New System.Drawing.Point(526, 228)
        Me.LabelRly2Dia.Name = "LabelRly2Dia"
        Me.LabelRly2Dia.Size = New System.Drawing.Size(235, 28)
        Me.LabelRly2Dia.TabIndex = 395
        Me.LabelRly2Dia.Text = "Relay 2 Function Diagram:"
        Me.LabelRly2Dia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRly1Dia
        '
        Me.LabelRly1Dia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRly1Dia.Location = New System.Drawing.Point(54, 228)
        Me.LabelRly1Dia.Name = "LabelRly1Dia"
        Me.LabelRly1Dia.Size = New System.Drawing.Size(261, 28)
        Me.LabelRly1Dia.TabIndex = 393
        Me.LabelRly1Dia.Text = "Relay 1 Function Diagram:"
        Me.LabelRly1Dia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRlyKeyDia
        '
        Me.LabelRlyKeyDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRlyKeyDia.Location = New System.Drawing.Point(442, 230)
        Me.LabelRlyKeyDia.Name = "LabelRlyKeyDia"
        Me.LabelRlyKeyDia.Size = New System.Drawing.Size(66, 26)
        Me.LabelRlyKeyDia.TabIndex = 392
        Me.LabelRlyKeyDia.Text = "Key:"
        Me.LabelRlyKeyDia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panelrelayb
        '
        Me.Panelrelayb.Controls.Add(Me.RelayB_Title)
        Me.Panelrelayb.Controls.Add(Me.Label91)
        Me.Panelrelayb.Controls.Add(Me.lblRely2Fah)
        Me.Panelrelayb.Controls.Add(Me.lblSetpointb)
        Me.Panelrelayb.Controls.Add(Me.LowBand_B_F)
        Me.Panelrelayb.Controls.Add(Me.lblRely2Cel)
        Me.Panelrelayb.Controls.Add(Me.DeadBand_B_F)
        Me.Panelrelayb.Controls.Add(Me.lblHighBandb)
        Me.Panelrelayb.Controls.Add(Me.HighBand_B_F)
        Me.Panelrelayb.Controls.Add(Me.lblDeadBandb)
        Me.Panelrelayb.Controls.Add(Me.SetPoint_B_F)
        Me.Panelrelayb.Controls.Add(Me.HighBand_B)
        Me.Panelrelayb.Controls.Add(Me.LowBand_B)
        Me.Panelrelayb.Controls.Add(Me.SetPoint_b)
        Me.Panelrelayb.Controls.Add(Me.DeadBand_B)
        Me.Panelrelayb.Location = New System.Drawing.Point(526, 67)
        Me.Panelrelayb.Name = "Panelrelayb"
        Me.Panelrelayb.Size = New System.Drawing.Size(367, 155)
        Me.Panelrelayb.TabIndex = 270
        '
        'RelayB_Title
        '
        Me.RelayB_Title.BackColor = System.Drawing.Color.AliceBlue
        Me.RelayB_Title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RelayB_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.RelayB_Title.ForeColor = System.Drawing.Color.Black
        Me.RelayB_Title.Location = New System.Drawing.Point(112, 11)
        Me.RelayB_Title.MaxLength = 10
        Me.RelayB_Title.Name = "RelayB_Title"
        Me.RelayB_Title.Size = New System.Drawing.Size(240, 20)
        Me.RelayB_Title.TabIndex = 395
        Me.RelayB_Title.Text = "RELAY 2"
        Me.RelayB_Title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label91
        '
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(2, 9)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(104, 20)
        Me.Label91.TabIndex = 268
        Me.Label91.Text = "Relay 2 Title:"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRely2Fah
        '
        Me.lblRely2Fah.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblRely2Fah.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRely2Fah.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRely2Fah.Location = New System.Drawing.Point(243, 38)
        Me.lblRely2Fah.Name = "lblRely2Fah"
        Me.lblRely2Fah.Size = New System.Drawing.Size(91, 16)
        Me.lblRely2Fah.TabIndex = 266
        Me.lblRely2Fah.Text = "°F"
        Me.lblRely2Fah.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSetpointb
        '
        Me.lblSetpointb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetpointb.Location = New System.Drawing.Point(9, 63)
        Me.lblSetpointb.Name = "lblSetpointb"
        Me.lblSetpointb.Size = New System.Drawing.Size(94, 22)
        Me.lblSetpointb.TabIndex = 253
        Me.lblSetpointb.Text = "Set Point :"
        Me.lblSetpointb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LowBand_B_F
        '
        Me.LowBand_B_F.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LowBand_B_F.DecimalPlaces = 2
        Me.LowBand_B_F.Location = New System.Drawing.Point(243, 93)
        Me.LowBand_B_F.Maximum = New Decimal(New Integer() {9032, 0, 0, 0})
        Me.LowBand_B_F.Minimum = New Decimal(New Integer() {486, 0, 0, -2147483648})
        Me.LowBand_B_F.Name = "LowBand_B_F"
        Me.LowBand_B_F.Size = New System.Drawing.Size(106, 22)
        Me.LowBand_B_F.TabIndex = 265
        Me.LowBand_B_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LowBand_B_F.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'lblRely2Cel
        '
        Me.lblRely2Cel.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblRely2Cel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRely2Cel.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRely2Cel.Location = New System.Drawing.Point(109, 38)
        Me.lblRely2Cel.Name = "lblRely2Cel"
        Me.lblRely2Cel.Size = New System.Drawing.Size(90, 16)
        Me.lblRely2Cel.TabIndex = 254
        Me.lblRely2Cel.Text = "°C"
        Me.lblRely2Cel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DeadBand_B_F
        '
        Me.DeadBand_B_F.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.DeadBand_B_F.DecimalPlaces = 2
        Me.DeadBand_B_F.Location = New System.Drawing.Point(243, 120)
        Me.DeadBand_B_F.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.DeadBand_B_F.Minimum = New Decimal(New Integer() {180, 0, 0, -2147483648})
        Me.DeadBand_B_F.Name = "DeadBand_B_F"
        Me.DeadBand_B_F.Size = New System.Drawing.Size(106, 22)
        Me.DeadBand_B_F.TabIndex = 264
        Me.DeadBand_B_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DeadBand_B_F.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'lblHighBandb
        '
        Me.lblHighBandb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighBandb.Location = New System.Drawing.Point(9, 91)
        Me.lblHighBandb.Name = "lblHighBandb"
        Me.lblHighBandb.Size = New System.Drawing.Size(94, 22)
        Me.lblHighBandb.TabIndex = 256
        Me.lblHighBandb.Text = "High Band :"
        Me.lblHighBandb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HighBand_B_F
        '
        Me.HighBand_B_F.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.HighBand_B_F.DecimalPlaces = 2
        Me.HighBand_B_F.Location = New System.Drawing.Point(243, 64)
        Me.HighBand_B_F.Maximum = New Decimal(New Integer() {9032, 0, 0, 0})
        Me.HighBand_B_F.Minimum = New Decimal(New Integer() {486, 0, 0, -2147483648})
        Me.HighBand_B_F.Name = "HighBand_B_F"
        Me.HighBand_B_F.Size = New System.Drawing.Size(106, 22)
        Me.HighBand_B_F.TabIndex = 263
        Me.HighBand_B_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighBand_B_F.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'lblDeadBandb
        '
        Me.lblDeadBandb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeadBandb.Location = New System.Drawing.Point(9, 121)
        Me.lblDeadBandb.Name = "lblDeadBandb"
        Me.lblDeadBandb.Size = New System.Drawing.Size(94, 20)
        Me.lblDeadBandb.TabIndex = 257
        Me.lblDeadBandb.Text = "Dead Band :"
        Me.lblDeadBandb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SetPoint_B_F
        '
        Me.SetPoint_B_F.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.SetPoint_B_F.DecimalPlaces = 2
        Me.SetPoint_B_F.Location = New System.Drawing.Point(243, 65)
        Me.SetPoint_B_F.Maximum = New Decimal(New Integer() {9032, 0, 0, 0})
        Me.SetPoint_B_F.Minimum = New Decimal(New Integer() {486, 0, 0, -2147483648})
        Me.SetPoint_B_F.Name = "SetPoint_B_F"
        Me.SetPoint_B_F.Size = New System.Drawing.Size(106, 22)
        Me.SetPoint_B_F.TabIndex = 262
        Me.SetPoint_B_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HighBand_B
        '
        Me.HighBand_B.DecimalPlaces = 1
        Me.HighBand_B.Location = New System.Drawing.Point(109, 64)
        Me.HighBand_B.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.HighBand_B.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.HighBand_B.Name = "HighBand_B"
        Me.HighBand_B.Size = New System.Drawing.Size(106, 22)
        Me.HighBand_B.TabIndex = 258
        Me.HighBand_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LowBand_B
        '
        Me.LowBand_B.DecimalPlaces = 1
        Me.LowBand_B.Location = New System.Drawing.Point(109, 92)
        Me.LowBand_B.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.LowBand_B.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.LowBand_B.Name = "LowBand_B"
        Me.LowBand_B.Size = New System.Drawing.Size(106, 22)
        Me.LowBand_B.TabIndex = 261
        Me.LowBand_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SetPoint_b
        '
        Me.SetPoint_b.DecimalPlaces = 1
        Me.SetPoint_b.Location = New System.Drawing.Point(109, 64)
        Me.SetPoint_b.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.SetPoint_b.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.SetPoint_b.Name = "SetPoint_b"
        Me.SetPoint_b.Size = New System.Drawing.Size(106, 22)
        Me.SetPoint_b.TabIndex = 259
        Me.SetPoint_b.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DeadBand_B
        '
        Me.DeadBand_B.DecimalPlaces = 1
        Me.DeadBand_B.Location = New System.Drawing.Point(109, 120)
        Me.DeadBand_B.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.DeadBand_B.Name = "DeadBand_B"
        Me.DeadBand_B.Size = New System.Drawing.Size(106, 22)
        Me.DeadBand_B.TabIndex = 260
        Me.DeadBand_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(526, 12)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(367, 20)
        Me.Label86.TabIndex = 269
        Me.Label86.Text = "Relay 2 Function :"
        '
        'cboRelay_B_Action
        '
        Me.cboRelay_B_Action.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelay_B_Action.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelay_B_Action.FormattingEnabled = True
        Me.cboRelay_B_Action.Items.AddRange(New Object() {"OFF", "HIGH ALARM        (T > Setpoint = On)", "HIGH CONTROL   (T > Setpoint = Off)", "LOW ALARM         (T < Setpoint = On)", "LOW CONTROL    (T < Setpoint = Off)", "BAND  INSIDE       (T Inside Band =  On)", "BAND  OUTSIDE   (T Outside Band = On)", "LATCHED HIGH ALARM        (T > Setpoint = On)", "LATCHED HIGH CONTROL   (T > Setpoint = Off)", "LATCHED LOW ALARM         (T < Setpoint = On)", "LATCHED LOW CONTROL    (T < Setpoint = Off)", "LATCHED BAND  INSIDE       (T Inside Band =  On)", "LATCHED BAND  OUTSIDE   (T Outside Band = On)", "BATTERY"})
        Me.cboRelay_B_Action.Location = New System.Drawing.Point(526, 37)
        Me.cboRelay_B_Action.Name = "cboRelay_B_Action"
        Me.cboRelay_B_Action.Size = New System.Drawing.Size(367, 23)
        Me.cboRelay_B_Action.TabIndex = 255
        '
        'cboRelay_A_Action
        '
        Me.cboRelay_A_Action.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelay_A_Action.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelay_A_Action.FormattingEnabled = True
        Me.cboRelay_A_Action.Items.AddRange(New Object() {"OFF", "HIGH ALARM        (T > Setpoint = On)", "HIGH CONTROL   (T > Setpoint = Off)", "LOW ALARM         (T < Setpoint = On)", "LOW CONTROL    (T < Setpoint = Off)", "BAND  INSIDE       (T Inside Band =  On)", "BAND  OUTSIDE   (T Outside Band = On)", "LATCHED HIGH ALARM        (T > Setpoint = On)", "LATCHED HIGH CONTROL   (T > Setpoint = Off)", "LATCHED LOW ALARM         (T < Setpoint = On)", "LATCHED LOW CONTROL    (T < Setpoint = Off)", "LATCHED BAND  INSIDE       (T Inside Band =  On)", "LATCHED BAND  OUTSIDE   (T Outside Band = On)"})
        Me.cboRelay_A_Action.Location = New System.Drawing.Point(54, 37)
        Me.cboRelay_A_Action.Name = "cboRelay_A_Action"
        Me.cboRelay_A_Action.Size = New System.Drawing.Size(367, 23)
        Me.cboRelay_A_Action.TabIndex = 255
        '
        'PanelrelayA
        '
        Me.PanelrelayA.Controls.Add(Me.Label14)
        Me.PanelrelayA.Controls.Add(Me.RelayA_title)
        Me.PanelrelayA.Controls.Add(Me.Label90)
        Me.PanelrelayA.Controls.Add(Me.Label63)
        Me.PanelrelayA.Controls.Add(Me.lblSetpointA)
        Me.PanelrelayA.Controls.Add(Me.LowBand_A_F)
        Me.PanelrelayA.Controls.Add(Me.DeadBand_A_F)
        Me.PanelrelayA.Controls.Add(Me.lblHighBandA)
        Me.PanelrelayA.Controls.Add(Me.HighBand_A_F)
        Me.PanelrelayA.Controls.Add(Me.lblDeadBandA)
        Me.PanelrelayA.Controls.Add(Me.SetPoint_A_F)
        Me.PanelrelayA.Controls.Add(Me.SetPoint_A)
        Me.PanelrelayA.Controls.Add(Me.LowBand_A)
        Me.PanelrelayA.Controls.Add(Me.HighBand_A)
        Me.PanelrelayA.Controls.Add(Me.DeadBand_A)
        Me.PanelrelayA.Location = New System.Drawing.Point(54, 67)
        Me.PanelrelayA.Name = "PanelrelayA"
        Me.PanelrelayA.Size = New System.Drawing.Size(367, 155)
        Me.PanelrelayA.TabIndex = 267
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label14.Location = New System.Drawing.Point(116, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 21)
        Me.Label14.TabIndex = 395
        Me.Label14.Text = "°C"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RelayA_title
        '
        Me.RelayA_title.BackColor = System.Drawing.Color.AliceBlue
        Me.RelayA_title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RelayA_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.RelayA_title.ForeColor = System.Drawing.Color.Black
        Me.RelayA_title.Location = New System.Drawing.Point(113, 11)
        Me.RelayA_title.MaxLength = 10
        Me.RelayA_title.Name = "RelayA_title"
        Me.RelayA_title.Size = New System.Drawing.Size(240, 20)
        Me.RelayA_title.TabIndex = 394
        Me.RelayA_title.Text = "RELAY 1"
        Me.RelayA_title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(3, 9)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(104, 20)
        Me.Label90.TabIndex = 267
        Me.Label90.Text = "Relay 1 Title :"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label63.Location = New System.Drawing.Point(244, 35)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(93, 21)
        Me.Label63.TabIndex = 266
        Me.Label63.Text = "°F"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSetpointA
        '
        Me.lblSetpointA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetpointA.Location = New System.Drawing.Point(13, 63)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(94, 22)
        Me.lblSetpointA.TabIndex = 253
        Me.lblSetpointA.Text = "Set Point :"
        Me.lblSetpointA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LowBand_A_F
        '
        Me.LowBand_A_F.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.LowBand_A_F.DecimalPlaces = 2
        Me.LowBand_A_F.Location = New System.Drawing.Point(247, 93)
        Me.LowBand_A_F.Maximum = New Decimal(New Integer() {9032, 0, 0, 0})
        Me.LowBand_A_F.Minimum = New Decimal(New Integer() {486, 0, 0, -2147483648})
        Me.LowBand_A_F.Name = "LowBand_A_F"
        Me.LowBand_A_F.Size = New System.Drawing.Size(106, 22)
        Me.LowBand_A_F.TabIndex = 265
        Me.LowBand_A_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LowBand_A_F.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'DeadBand_A_F
        '
        Me.DeadBand_A_F.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.DeadBand_A_F.DecimalPlaces = 2
        Me.DeadBand_A_F.Location = New System.Drawing.Point(247, 121)
        Me.DeadBand_A_F.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.DeadBand_A_F.Minimum = New Decimal(New Integer() {180, 0, 0, -2147483648})
        Me.DeadBand_A_F.Name = "DeadBand_A_F"
        Me.DeadBand_A_F.Size = New System.Drawing.Size(106, 22)
        Me.DeadBand_A_F.TabIndex = 264
        Me.DeadBand_A_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DeadBand_A_F.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'lblHighBandA
        '
        Me.lblHighBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighBandA.Location = New System.Drawing.Point(13, 93)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(94, 22)
        Me.lblHighBandA.TabIndex = 256
        Me.lblHighBandA.Text = "High Band :"
        Me.lblHighBandA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HighBand_A_F
        '
        Me.HighBand_A_F.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.HighBand_A_F.DecimalPlaces = 2
    End Sub
End Class
