Partial Class DM650RT
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'Relay_title
        '
        Me.Relay_title.BackColor = System.Drawing.Color.AliceBlue
        Me.Relay_title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Relay_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Relay_title.ForeColor = System.Drawing.Color.Blue
        Me.Relay_title.Location = New System.Drawing.Point(282, 10)
        Me.Relay_title.MaxLength = 10
        Me.Relay_title.Name = "Relay_title"
        Me.Relay_title.Size = New System.Drawing.Size(150, 20)
        Me.Relay_title.TabIndex = 394
        Me.Relay_title.Text = "RELAY "
        Me.Relay_title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RelaySource
        '
        Me.RelaySource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RelaySource.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelaySource.FormattingEnabled = True
        Me.RelaySource.Items.AddRange(New Object() {"OFF", "BATTERY", "RATE", "TOTAL RESET"})
        Me.RelaySource.Location = New System.Drawing.Point(204, 40)
        Me.RelaySource.Name = "RelaySource"
        Me.RelaySource.Size = New System.Drawing.Size(228, 23)
        Me.RelaySource.TabIndex = 271
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(57, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 16)
        Me.Label20.TabIndex = 270
        Me.Label20.Text = "Relay Source :"
        '
        'PanelPulseDuration
        '
        Me.PanelPulseDuration.Controls.Add(Me.CboPulseDuration)
        Me.PanelPulseDuration.Controls.Add(Me.LabelPulse)
        Me.PanelPulseDuration.Location = New System.Drawing.Point(23, 283)
        Me.PanelPulseDuration.Name = "PanelPulseDuration"
        Me.PanelPulseDuration.Size = New System.Drawing.Size(788, 58)
        Me.PanelPulseDuration.TabIndex = 269
        '
        'CboPulseDuration
        '
        Me.CboPulseDuration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboPulseDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboPulseDuration.FormattingEnabled = True
        Me.CboPulseDuration.Items.AddRange(New Object() {"312 mS", "625 mS", "1.25 S", "5 S", "10S"})
        Me.CboPulseDuration.Location = New System.Drawing.Point(180, 19)
        Me.CboPulseDuration.Name = "CboPulseDuration"
        Me.CboPulseDuration.Size = New System.Drawing.Size(228, 23)
        Me.CboPulseDuration.TabIndex = 270
        '
        'LabelPulse
        '
        Me.LabelPulse.AutoSize = True
        Me.LabelPulse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPulse.Location = New System.Drawing.Point(7, 22)
        Me.LabelPulse.Name = "LabelPulse"
        Me.LabelPulse.Size = New System.Drawing.Size(113, 16)
        Me.LabelPulse.TabIndex = 268
        Me.LabelPulse.Text = "Pulse Duration "
        '
        'Panelrelay
        '
        Me.Panelrelay.Controls.Add(Me.lblSetpointA)
        Me.Panelrelay.Controls.Add(Me.SetPoint)
        Me.Panelrelay.Controls.Add(Me.lblOut1ProcessUnits)
        Me.Panelrelay.Controls.Add(Me.lblHighBandA)
        Me.Panelrelay.Controls.Add(Me.lblDeadBandA)
        Me.Panelrelay.Controls.Add(Me.Label2)
        Me.Panelrelay.Controls.Add(Me.LowBand)
        Me.Panelrelay.Controls.Add(Me.HighBand)
        Me.Panelrelay.Controls.Add(Me.cboRelay_Action)
        Me.Panelrelay.Controls.Add(Me.DeadBand)
        Me.Panelrelay.Location = New System.Drawing.Point(23, 69)
        Me.Panelrelay.Name = "Panelrelay"
        Me.Panelrelay.Size = New System.Drawing.Size(618, 208)
        Me.Panelrelay.TabIndex = 267
        '
        'lblSetpointA
        '
        Me.lblSetpointA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetpointA.Location = New System.Drawing.Point(101, 75)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(102, 20)
        Me.lblSetpointA.TabIndex = 253
        Me.lblSetpointA.Text = "Set Point :"
        Me.lblSetpointA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SetPoint
        '
        Me.SetPoint.DecimalPlaces = 1
        Me.SetPoint.ForeColor = System.Drawing.Color.Blue
        Me.SetPoint.Location = New System.Drawing.Point(267, 71)
        Me.SetPoint.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.SetPoint.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.SetPoint.Name = "SetPoint"
        Me.SetPoint.Size = New System.Drawing.Size(141, 22)
        Me.SetPoint.TabIndex = 258
        Me.SetPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOut1ProcessUnits
        '
        Me.lblOut1ProcessUnits.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblOut1ProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1ProcessUnits.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblOut1ProcessUnits.Location = New System.Drawing.Point(42, 46)
        Me.lblOut1ProcessUnits.Name = "lblOut1ProcessUnits"
        Me.lblOut1ProcessUnits.Size = New System.Drawing.Size(191, 16)
        Me.lblOut1ProcessUnits.TabIndex = 254
        Me.lblOut1ProcessUnits.Text = "Enter in Process Unit"
        '
        'lblHighBandA
        '
        Me.lblHighBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighBandA.Location = New System.Drawing.Point(104, 113)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(99, 20)
        Me.lblHighBandA.TabIndex = 256
        Me.lblHighBandA.Text = "High Band :"
        Me.lblHighBandA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDeadBandA
        '
        Me.lblDeadBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeadBandA.Location = New System.Drawing.Point(82, 149)
        Me.lblDeadBandA.Name = "lblDeadBandA"
        Me.lblDeadBandA.Size = New System.Drawing.Size(122, 20)
        Me.lblDeadBandA.TabIndex = 257
        Me.lblDeadBandA.Text = "Dead Band :"
        Me.lblDeadBandA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(33, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 16)
        Me.Label2.TabIndex = 268
        Me.Label2.Text = "Relay Function :"
        '
        'LowBand
        '
        Me.LowBand.DecimalPlaces = 1
        Me.LowBand.ForeColor = System.Drawing.Color.Blue
        Me.LowBand.Location = New System.Drawing.Point(267, 109)
        Me.LowBand.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.LowBand.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.LowBand.Name = "LowBand"
        Me.LowBand.Size = New System.Drawing.Size(141, 22)
        Me.LowBand.TabIndex = 261
        Me.LowBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HighBand
        '
        Me.HighBand.DecimalPlaces = 1
        Me.HighBand.ForeColor = System.Drawing.Color.Blue
        Me.HighBand.Location = New System.Drawing.Point(267, 71)
        Me.HighBand.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.HighBand.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.HighBand.Name = "HighBand"
        Me.HighBand.Size = New System.Drawing.Size(141, 22)
        Me.HighBand.TabIndex = 259
        Me.HighBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboRelay_Action
        '
        Me.cboRelay_Action.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelay_Action.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelay_Action.FormattingEnabled = True
        Me.cboRelay_Action.Items.AddRange(New Object() {"HIGH ALARM        (T > Setpoint = On)", "HIGH CONTROL   (T > Setpoint = Off)", "LOW ALARM         (T < Setpoint = On)", "LOW CONTROL    (T < Setpoint = Off)", "BAND  INSIDE        (T Inside Band =  On)", "BAND  OUTSIDE    (T Outside Band = On)"})
        Me.cboRelay_Action.Location = New System.Drawing.Point(180, 7)
        Me.cboRelay_Action.Name = "cboRelay_Action"
        Me.cboRelay_Action.Size = New System.Drawing.Size(228, 23)
        Me.cboRelay_Action.TabIndex = 255
        '
        'DeadBand
        '
        Me.DeadBand.DecimalPlaces = 1
        Me.DeadBand.ForeColor = System.Drawing.Color.Blue
        Me.DeadBand.Location = New System.Drawing.Point(267, 145)
        Me.DeadBand.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.DeadBand.Name = "DeadBand"
        Me.DeadBand.Size = New System.Drawing.Size(141, 22)
        Me.DeadBand.TabIndex = 260
        Me.DeadBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DisplayOptions
        '
        Me.DisplayOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DisplayOptions.Controls.Add(Me.Panel2)
        Me.DisplayOptions.Controls.Add(Me.Panel11)
        Me.DisplayOptions.Controls.Add(Me.Panel10)
        Me.DisplayOptions.Location = New System.Drawing.Point(4, 25)
        Me.DisplayOptions.Name = "DisplayOptions"
        Me.DisplayOptions.Size = New System.Drawing.Size(854, 458)
        Me.DisplayOptions.TabIndex = 5
        Me.DisplayOptions.Text = "Basic Display Options"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightCyan
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.DisplayVariables)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Location = New System.Drawing.Point(21, 22)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(721, 62)
        Me.Panel2.TabIndex = 441
        '
        'DisplayVariables
        '
        Me.DisplayVariables.AutoCompleteCustomSource.AddRange(New String() {"Pressure", "Pressure + Units", "Pressure _ Units + Temperature"})
        Me.DisplayVariables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DisplayVariables.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayVariables.FormattingEnabled = True
        Me.DisplayVariables.Items.AddRange(New Object() {"RATE", "TOTAL", "RATE and TOTAL"})
        Me.DisplayVariables.Location = New System.Drawing.Point(220, 15)
        Me.DisplayVariables.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DisplayVariables.Name = "DisplayVariables"
        Me.DisplayVariables.Size = New System.Drawing.Size(341, 26)
        Me.DisplayVariables.TabIndex = 430
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(20, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(178, 25)
        Me.Label26.TabIndex = 428
        Me.Label26.Text = "Display Options "
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.LightCyan
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label39)
        Me.Panel11.Controls.Add(Me.BatteryAlert)
        Me.Panel11.Controls.Add(Me.TripAlert)
        Me.Panel11.Location = New System.Drawing.Point(21, 165)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(721, 62)
        Me.Panel11.TabIndex = 439
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(14, 17)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(178, 25)
        Me.Label39.TabIndex = 428
        Me.Label39.Text = " Alert LED  Flash Options"
        '
        'BatteryAlert
        '
        Me.BatteryAlert.AutoSize = True
        Me.BatteryAlert.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BatteryAlert.Location = New System.Drawing.Point(238, 17)
        Me.BatteryAlert.Name = "BatteryAlert"
        Me.BatteryAlert.Size = New System.Drawing.Size(73, 22)
        Me.BatteryAlert.TabIndex = 397
        Me.BatteryAlert.Text = "Battery"
        Me.BatteryAlert.UseVisualStyleBackColor = True
        '
        'TripAlert
        '
        Me.TripAlert.AutoSize = True
        Me.TripAlert.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TripAlert.Location = New System.Drawing.Point(379, 17)
        Me.TripAlert.Name = "TripAlert"
        Me.TripAlert.Size = New System.Drawing.Size(83, 22)
        Me.TripAlert.TabIndex = 398
        Me.TripAlert.Text = "Trip (on)"
        Me.TripAlert.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.LightCyan
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label7)
        Me.Panel10.Controls.Add(Me.Panel1)
        Me.Panel10.Location = New System.Drawing.Point(21, 92)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(721, 55)
        Me.Panel10.TabIndex = 438
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(157, 20)
        Me.Label7.TabIndex = 401
        Me.Label7.Text = "Bar Graph Display"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BarGraph_Log_Vol)
        Me.Panel1.Controls.Add(Me.BarGraph_mA)
        Me.Panel1.Location = New System.Drawing.Point(220, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(341, 33)
        Me.Panel1.TabIndex = 400
        '
        'BarGraph_Log_Vol
        '
        Me.BarGraph_Log_Vol.AutoSize = True
        Me.BarGraph_Log_Vol.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.BarGraph_Log_Vol.Location = New System.Drawing.Point(146, 3)
        Me.BarGraph_Log_Vol.Name = "BarGraph_Log_Vol"
        Me.BarGraph_Log_Vol.Size = New System.Drawing.Size(76, 22)
        Me.BarGraph_Log_Vol.TabIndex = 263
        Me.BarGraph_Log_Vol.TabStop = True
        Me.BarGraph_Log_Vol.Text = "Log Vol"
        Me.BarGraph_Log_Vol.UseVisualStyleBackColor = True
        '
        'BarGraph_mA
        '
        Me.BarGraph_mA.AutoSize = True
        Me.BarGraph_mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.BarGraph_mA.Location = New System.Drawing.Point(25, 3)
        Me.BarGraph_mA.Name = "BarGraph_mA"
        Me.BarGraph_mA.Size = New System.Drawing.Size(66, 22)
        Me.BarGraph_mA.TabIndex = 262
        Me.BarGraph_mA.TabStop = True
        Me.BarGraph_mA.Text = "Signal"
        Me.BarGraph_mA.UseVisualStyleBackColor = True
        '
        'Rate
        '
        Me.Rate.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Rate.Controls.Add(Me.Panel9)
        Me.Rate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rate.Location = New System.Drawing.Point(4, 25)
        Me.Rate.Name = "Rate"
        Me.Rate.Padding = New System.Windows.Forms.Padding(3)
        Me.Rate.Size = New System.Drawing.Size(854, 458)
        Me.Rate.TabIndex = 0
        Me.Rate.Text = "Process (Rate)"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel9.Controls.Add(Me.PresetInput)
        Me.Panel9.Controls.Add(Me.PresetValue)
        Me.Panel9.Controls.Add(Me.PanelSignalSet)
        Me.Panel9.Controls.Add(Me.ButtonConDiagram)
        Me.Panel9.Controls.Add(Me.SetX_Y)
        Me.Panel9.Controls.Add(Me.Label8)
        Me.Panel9.Controls.Add(Me.Label10)
        Me.Panel9.Controls.Add(Me.PV_Units)
        Me.Panel9.Controls.Add(Me.ProfileOutHi)
        Me.Panel9.Controls.Add(Me.Label14)
        Me.Panel9.Controls.Add(Me.ProfileOutLo)
        Me.Panel9.Controls.Add(Me.Label12)
        Me.Panel9.Controls.Add(Me.DisplayRange)
        Me.Panel9.Controls.Add(Me.Label25)
        Me.Panel9.Controls.Add(Me.cboDecimalPlaces)
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Controls.Add(Me.PanelSegments)
        Me.Panel9.Controls.Add(Me.DataGridProfile)
        Me.Panel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(3, 6)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(844, 446)
        Me.Panel9.TabIndex = 326
        '
        'PresetInput
        '
        Me.PresetInput.AutoSize = True
        Me.PresetInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetInput.ForeColor = System.Drawing.Color.Black
        Me.PresetInput.Location = New System.Drawing.Point(20, 115)
        Me.PresetInput.Name = "PresetInput"
        Me.PresetInput.Size = New System.Drawing.Size(219, 20)
        Me.PresetInput.TabIndex = 407
        Me.PresetInput.Text = "Preset Sensor Signal to Setpoint"
        Me.PresetInput.UseVisualStyleBackColor = True
        '
        'PresetValue
        '
        Me.PresetValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PresetValue.Controls.Add(Me.Label93)
        Me.PresetValue.Controls.Add(Me.Preset_signal_value)
        Me.PresetValue.Location = New System.Drawing.Point(271, 111)
        Me.PresetValue.Name = "PresetValue"
        Me.PresetValue.Size = New System.Drawing.Size(204, 32)
        Me.PresetValue.TabIndex = 408
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(7, 8)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(70, 16)
        Me.Label93.TabIndex = 330
        Me.Label93.Text = "Set Point : "
        '
        'Preset_signal_value
        '
        Me.Preset_signal_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preset_signal_value.DecimalPlaces = 3
        Me.Preset_signal_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preset_signal_value.ForeColor = System.Drawing.Color.Blue
        Me.Preset_signal_value.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Preset_signal_value.Location = New System.Drawing.Point(91, 6)
        Me.Preset_signal_value.Maximum = New Decimal(New Integer() {51, 0, 0, 0})
        Me.Preset_signal_value.Minimum = New Decimal(New Integer() {51, 0, 0, -2147483648})
        Me.Preset_signal_value.Name = "Preset_signal_value"
        Me.Preset_signal_value.Size = New System.Drawing.Size(80, 24)
        Me.Preset_signal_value.TabIndex = 265
        Me.Preset_signal_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelSignalSet
        '
        Me.PanelSignalSet.Controls.Add(Me.Label69)
        Me.PanelSignalSet.Controls.Add(Me.MinSignal)
        Me.PanelSignalSet.Controls.Add(Me.Label67)
        Me.PanelSignalSet.Controls.Add(Me.MaxSignal)
        Me.PanelSignalSet.Controls.Add(Me.Label66)
        Me.PanelSignalSet.Controls.Add(Me.Label63)
        Me.PanelSignalSet.Controls.Add(Me.RadButtInmA)
        Me.PanelSignalSet.Controls.Add(Me.RadButtInVolts)
        Me.PanelSignalSet.Location = New System.Drawing.Point(11, 16)
        Me.PanelSignalSet.Name = "PanelSignalSet"
        Me.PanelSignalSet.Size = New System.Drawing.Size(551, 92)
        Me.PanelSignalSet.TabIndex = 406
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(14, 52)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(66, 16)
        Me.Label69.TabIndex = 409
        Me.Label69.Text = "Set range"
        '
        'MinSignal
        '
        Me.MinSignal.DecimalPlaces = 3
        Me.MinSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.MinSignal.ForeColor = System.Drawing.Color.Blue
        Me.MinSignal.Location = New System.Drawing.Point(98, 50)
        Me.MinSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinSignal.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.MinSignal.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.MinSignal.Name = "MinSignal"
        Me.MinSignal.Size = New System.Drawing.Size(88, 24)
        Me.MinSignal.TabIndex = 406
        Me.MinSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(198, 52)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(17, 15)
        Me.Label67.TabIndex = 408
        Me.Label67.Text = "to"
        '
        'MaxSignal
        '
        Me.MaxSignal.DecimalPlaces = 3
        Me.MaxSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.MaxSignal.ForeColor = System.Drawing.Color.Blue
        Me.MaxSignal.Location = New System.Drawing.Point(230, 50)
        Me.MaxSignal.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaxSignal.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.MaxSignal.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.MaxSignal.Name = "MaxSignal"
        Me.MaxSignal.Size = New System.Drawing.Size(80, 24)
        Me.MaxSignal.TabIndex = 407
        Me.MaxSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.MaxSignal.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(12, 27)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(87, 16)
        Me.Label66.TabIndex = 405
        Me.Label66.Text = "Select Signal"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(10, 9)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(464, 16)
        Me.Label63.TabIndex = 404
        Me.Label63.Text = "Select Signal and Set Signal Range - (Max Ranges ± 50V  ± 50mA)"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadButtInmA
        '
        Me.RadButtInmA.AutoSize = True
        Me.RadButtInmA.Location = New System.Drawing.Point(118, 27)
        Me.RadButtInmA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtInmA.Name = "RadButtInmA"
        Me.RadButtInmA.Size = New System.Drawing.Size(70, 19)
        Me.RadButtInmA.TabIndex = 402
        Me.RadButtInmA.TabStop = True
        Me.RadButtInmA.Text = "± 50 mA"
        Me.RadButtInmA.UseVisualStyleBackColor = True
        '
        'RadButtInVolts
        '
        Me.RadButtInVolts.AutoSize = True
        Me.RadButtInVolts.Location = New System.Drawing.Point(230, 27)
        Me.RadButtInVolts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtInVolts.Name = "RadButtInVolts"
        Me.RadButtInVolts.Size = New System.Drawing.Size(59, 19)
        Me.RadButtInVolts.TabIndex = 403
        Me.RadButtInVolts.TabStop = True
        Me.RadButtInVolts.Text = "± 50 V"
        Me.RadButtInVolts.UseVisualStyleBackColor = True
        '
        'ButtonConDiagram
        '
        Me.ButtonConDiagram.BackColor = System.Drawing.Color.Gainsboro
        Me.ButtonConDiagram.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonConDiagram.Location = New System.Drawing.Point(415, 157)
        Me.ButtonConDiagram.Name = "ButtonConDiagram"
        Me.ButtonConDiagram.Size = New System.Drawing.Size(147, 25)
        Me.ButtonConDiagram.TabIndex = 402
        Me.ButtonConDiagram.Text = "Connection Diagram"
        Me.ButtonConDiagram.UseVisualStyleBackColor = False
        '
        'SetX_Y
        '
        Me.SetX_Y.AutoSize = True
        Me.SetX_Y.Location = New System.Drawing.Point(503, 345)
        Me.SetX_Y.Name = "SetX_Y"
        Me.SetX_Y.Size = New System.Drawing.Size(59, 19)
        Me.SetX_Y.TabIndex = 394
        Me.SetX_Y.Text = "(X - Y)"
        Me.SetX_Y.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(23, 346)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(379, 16)
        Me.Label8.TabIndex = 393
        Me.Label8.Text = "4. Option:- Select  cut low/high or  multipoint linearisation ,(X - Y) "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(349, 294)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 16)
        Me.Label10.TabIndex = 336
        Me.Label10.Text = "@ High (20mA)"
        '
        'PV_Units
        '
        Me.PV_Units.BackColor = System.Drawing.Color.AliceBlue
        Me.PV_Units.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PV_Units.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PV_Units.ForeColor = System.Drawing.Color.Blue
        Me.PV_Units.Location = New System.Drawing.Point(150, 247)
        Me.PV_Units.MaxLength = 6
        Me.PV_Units.Name = "PV_Units"
        Me.PV_Units.Size = New System.Drawing.Size(103, 22)
        Me.PV_Units.TabIndex = 380
        Me.PV_Units.Text = " Units"
        Me.PV_Units.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PV_Units.WordWrap = False
        '
        'ProfileOutHi
        '
        Me.ProfileOutHi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutHi.DecimalPlaces = 3
        Me.ProfileOutHi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutHi.ForeColor = System.Drawing.Color.Black
        Me.ProfileOutHi.Location = New System.Drawing.Point(462, 292)
        Me.ProfileOutHi.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.ProfileOutHi.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.ProfileOutHi.Name = "ProfileOutHi"
        Me.ProfileOutHi.Size = New System.Drawing.Size(100, 21)
        Me.ProfileOutHi.TabIndex = 344
        Me.ProfileOutHi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileOutHi.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(24, 249)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(106, 16)
        Me.Label14.TabIndex = 391
        Me.Label14.Text = "2. Set Rate Units"
        '
        'ProfileOutLo
        '
        Me.ProfileOutLo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutLo.DecimalPlaces = 3
        Me.ProfileOutLo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutLo.ForeColor = System.Drawing.Color.Black
        Me.ProfileOutLo.Location = New System.Drawing.Point(212, 292)
        Me.ProfileOutLo.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.ProfileOutLo.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.ProfileOutLo.Name = "ProfileOutLo"
        Me.ProfileOutLo.Size = New System.Drawing.Size(100, 21)
        Me.ProfileOutLo.TabIndex = 343
        Me.ProfileOutLo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(24, 297)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(166, 16)
        Me.Label12.TabIndex = 342
        Me.Label12.Text = "3. Enter Rate @ Low (4mA)"
        '
        'DisplayRange
        '
        Me.DisplayRange.AutoSize = True
        Me.DisplayRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayRange.ForeColor = System.Drawing.Color.Blue
        Me.DisplayRange.Location = New System.Drawing.Point(324, 203)
        Me.DisplayRange.Name = "DisplayRange"
        Me.DisplayRange.Size = New System.Drawing.Size(238, 16)
        Me.DisplayRange.TabIndex = 388
        Me.DisplayRange.Text = "Display Full Range (-999999 to 999999)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(23, 203)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(132, 16)
        Me.Label25.TabIndex = 387
        Me.Label25.Text = "1. Set Decimal Place"
        '
        'cboDecimalPlaces
        '
        Me.cboDecimalPlaces.AutoCompleteCustomSource.AddRange(New String() {"Temperature (00000.0)", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.cboDecimalPlaces.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDecimalPlaces.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDecimalPlaces.FormattingEnabled = True
        Me.cboDecimalPlaces.Items.AddRange(New Object() {"000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.cboDecimalPlaces.Location = New System.Drawing.Point(168, 198)
        Me.cboDecimalPlaces.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboDecimalPlaces.Name = "cboDecimalPlaces"
        Me.cboDecimalPlaces.Size = New System.Drawing.Size(143, 26)
        Me.cboDecimalPlaces.TabIndex = 386
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(17, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(343, 16)
        Me.Label5.TabIndex = 382
        Me.Label5.Text = "Configure Process(Rate) :- Follow Steps in Order"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelSegments
        '
        Me.PanelSegments.Controls.Add(Me.segments)
        Me.PanelSegments.Controls.Add(Me.Label4)
        Me.PanelSegments.Location = New System.Drawing.Point(11, 370)
        Me.PanelSegments.Name = "PanelSegments"
        Me.PanelSegments.Size = New System.Drawing.Size(388, 37)
        Me.PanelSegments.TabIndex = 349
        '
        'segments
        '
        Me.segments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.segments.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.segments.Location = New System.Drawing.Point(328, 9)
        Me.segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.segments.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.segments.Name = "segments"
        Me.segments.Size = New System.Drawing.Size(52, 21)
        Me.segments.TabIndex = 315
        Me.segments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.segments.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(157, 16)
        Me.Label4.TabIndex = 330
        Me.Label4.Text = "5. Enter Number of Points"
        '
        'DataGridProfile
        '
        Me.DataGridProfile.AllowUserToAddRows = False
        Me.DataGridProfile.AllowUserToDeleteRows = False
        Me.DataGridProfile.AllowUserToResizeColumns = False
        Me.DataGridProfile.AllowUserToResizeRows = False
        Me.DataGridProfile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridProfile.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridProfile.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridProfile.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGridProfile.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DataGridProfile.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridProfile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.Format = "N5"
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridProfile.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridProfile.Location = New System.Drawing.Point(587, 9)
        Me.DataGridProfile.Name = "DataGridProfile"
        Me.DataGridProfile.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridProfile.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridProfile.Size = New System.Drawing.Size(241, 434)
        Me.DataGridProfile.TabIndex = 338
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Rate)
        Me.TabControl1.Controls.Add(Me.Totalise)
        Me.TabControl1.Controls.Add(Me.RelaySelect)
        Me.TabControl1.Controls.Add(Me.DisplayOptions)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(11, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(862, 487)
        Me.TabControl1.TabIndex = 194
        '
        'Totalise
        '
        Me.Totalise.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Totalise.Controls.Add(Me.total_display_range)
        Me.Totalise.Controls.Add(Me.Label31)
        Me.Totalise.Controls.Add(Me.cboTotalDP)
        Me.Totalise.Controls.Add(Me.Label30)
        Me.Totalise.Controls.Add(Me.BatchReset)
        Me.Totalise.Controls.Add(Me.Label71)
        Me.Totalise.Controls.Add(Me.cboUp_down)
        Me.Totalise.Controls.Add(Me.Label17)
        Me.Totalise.Controls.Add(Me.Label16)
        Me.Totalise.Controls.Add(Me.TotalUnits)
        Me.Totalise.Controls.Add(Me.Label15)
        Me.Totalise.Controls.Add(Me.TotalReset_A_count_down)
        Me.Totalise.Controls.Add(Me.Label3)
        Me.Totalise.Controls.Add(Me.Label56)
        Me.Totalise.Controls.Add(Me.Label49)
        Me.Totalise.Controls.Add(Me.TotalReset_A)
        Me.Totalise.Controls.Add(Me.totalstart_A)
        Me.Totalise.Controls.Add(Me.Label36)
        Me.Totalise.Controls.Add(Me.TimeBase_A)
        Me.Totalise.Controls.Add(Me.Divisor_A)
        Me.Totalise.Controls.Add(Me.Factor_A)
        Me.Totalise.Controls.Add(Me.Label6)
        Me.Totalise.Controls.Add(Me.Label9)
        Me.Totalise.Location = New System.Drawing.Point(4, 25)
        Me.Totalise.Name = "Totalise"
        Me.Totalise.Size = New System.Drawing.Size(854, 458)
        Me.Totalise.TabIndex = 8
        Me.Totalise.Text = "Total"
        '
        'total_display_range
        '
        Me.total_display_range.AutoSize = True
        Me.total_display_range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.total_display_range.ForeColor = System.Drawing.Color.Blue
        Me.total_display_range.Location = New System.Drawing.Point(78, 107)
        Me.total_display_range.Name = "total_display_range"
        Me.total_display_range.Size = New System.Drawing.Size(280, 16)
        Me.total_display_range.TabIndex = 421
        Me.total_display_range.Text = "Display Full Range (Total) (-999999 to 999999)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(29, 74)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(119, 16)
        Me.Label31.TabIndex = 420
        Me.Label31.Text = "Set Decimal Place"
        '
        'cboTotalDP
        '
        Me.cboTotalDP.AutoCompleteCustomSource.AddRange(New String() {"0000000000", "000000000.0", "00000000.00", "0000000.000"})
        Me.cboTotalDP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTotalDP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTotalDP.FormattingEnabled = True
        Me.cboTotalDP.Items.AddRange(New Object() {"0000000000", "000000000.0", "00000000.00", "0000000.000"})
        Me.cboTotalDP.Location = New System.Drawing.Point(171, 68)
        Me.cboTotalDP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboTotalDP.Name = "cboTotalDP"
        Me.cboTotalDP.Size = New System.Drawing.Size(130, 26)
        Me.cboTotalDP.TabIndex = 419
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(748, 123)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(57, 16)
        Me.Label30.TabIndex = 418
        Me.Label30.Text = "Batches"
        '
        'BatchReset
        '
        Me.BatchReset.Location = New System.Drawing.Point(564, 121)
        Me.BatchReset.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.BatchReset.Name = "BatchReset"
        Me.BatchReset.Size = New System.Drawing.Size(164, 22)
        Me.BatchReset.TabIndex = 417
        Me.BatchReset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BatchReset.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(499, 73)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(154, 16)
        Me.Label71.TabIndex = 416
        Me.Label71.Text = "Batch Counter Reset at :-"
        '
        'cboUp_down
        '
        Me.cboUp_down.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUp_down.FormattingEnabled = True
        Me.cboUp_down.Items.AddRange(New Object() {"Off (Halted)", "Count Up", "Count Down"})
        Me.cboUp_down.Location = New System.Drawing.Point(171, 139)
        Me.cboUp_down.Name = "cboUp_down"
        Me.cboUp_down.Size = New System.Drawing.Size(130, 24)
        Me.cboUp_down.TabIndex = 415
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(31, 142)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 20)
        Me.Label17.TabIndex = 414
        Me.Label17.Text = "Mode"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(22, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(344, 17)
        Me.Label16.TabIndex = 413
        Me.Label16.Text = "TOTAL = (Rate * Factor)/(Time Base * Divisor)"
        '
        'TotalUnits
        '
        Me.TotalUnits.BackColor = System.Drawing.Color.AliceBlue
        Me.TotalUnits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub

End Class
