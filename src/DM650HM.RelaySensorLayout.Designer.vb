Partial Class DM650HM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM650HM))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.BatteryAlert)
        Me.Panel2.Controls.Add(Me.TripAlert)
        Me.Panel2.Location = New System.Drawing.Point(17, 148)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(890, 62)
        Me.Panel2.TabIndex = 433
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(1, 1)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(178, 25)
        Me.Label39.TabIndex = 428
        Me.Label39.Text = "Alert LED Options :"
        '
        'BatteryAlert
        '
        Me.BatteryAlert.AutoSize = True
        Me.BatteryAlert.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BatteryAlert.Location = New System.Drawing.Point(238, 19)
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
        Me.TripAlert.Location = New System.Drawing.Point(379, 19)
        Me.TripAlert.Name = "TripAlert"
        Me.TripAlert.Size = New System.Drawing.Size(98, 22)
        Me.TripAlert.TabIndex = 398
        Me.TripAlert.Text = "Relay (On)"
        Me.TripAlert.UseVisualStyleBackColor = True
        '
        'Trip
        '
        Me.Trip.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Trip.Controls.Add(Me.ButtonConDiagram)
        Me.Trip.Controls.Add(Me.LabelRly1Dia)
        Me.Trip.Controls.Add(Me.LabelRlyKeyDia)
        Me.Trip.Controls.Add(Me.PictureBoxRly1Dia)
        Me.Trip.Controls.Add(Me.PictureBoxRlyKeyDia)
        Me.Trip.Controls.Add(Me.Label3)
        Me.Trip.Controls.Add(Me.Panelrelay)
        Me.Trip.Controls.Add(Me.cboRelay_A_Action)
        Me.Trip.Location = New System.Drawing.Point(4, 25)
        Me.Trip.Name = "Trip"
        Me.Trip.Size = New System.Drawing.Size(943, 455)
        Me.Trip.TabIndex = 4
        Me.Trip.Text = "Relay Options"
        '
        'ButtonConDiagram
        '
        Me.ButtonConDiagram.BackColor = System.Drawing.Color.Gainsboro
        Me.ButtonConDiagram.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonConDiagram.Location = New System.Drawing.Point(679, 20)
        Me.ButtonConDiagram.Name = "ButtonConDiagram"
        Me.ButtonConDiagram.Size = New System.Drawing.Size(169, 25)
        Me.ButtonConDiagram.TabIndex = 402
        Me.ButtonConDiagram.Text = "Connection Diagram"
        Me.ButtonConDiagram.UseVisualStyleBackColor = False
        '
        'LabelRly1Dia
        '
        Me.LabelRly1Dia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRly1Dia.Location = New System.Drawing.Point(240, 227)
        Me.LabelRly1Dia.Name = "LabelRly1Dia"
        Me.LabelRly1Dia.Size = New System.Drawing.Size(261, 28)
        Me.LabelRly1Dia.TabIndex = 401
        Me.LabelRly1Dia.Text = "Relay  Function Diagram:"
        Me.LabelRly1Dia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRlyKeyDia
        '
        Me.LabelRlyKeyDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRlyKeyDia.Location = New System.Drawing.Point(585, 227)
        Me.LabelRlyKeyDia.Name = "LabelRlyKeyDia"
        Me.LabelRlyKeyDia.Size = New System.Drawing.Size(112, 26)
        Me.LabelRlyKeyDia.TabIndex = 400
        Me.LabelRlyKeyDia.Text = "Key:"
        Me.LabelRlyKeyDia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxRly1Dia
        '
        Me.PictureBoxRly1Dia.Image = CType(resources.GetObject("PictureBoxRly1Dia.Image"), System.Drawing.Image)
        Me.PictureBoxRly1Dia.Location = New System.Drawing.Point(244, 258)
        Me.PictureBoxRly1Dia.Name = "PictureBoxRly1Dia"
        Me.PictureBoxRly1Dia.Size = New System.Drawing.Size(335, 193)
        Me.PictureBoxRly1Dia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRly1Dia.TabIndex = 399
        Me.PictureBoxRly1Dia.TabStop = False
        '
        'PictureBoxRlyKeyDia
        '
        Me.PictureBoxRlyKeyDia.Image = CType(resources.GetObject("PictureBoxRlyKeyDia.Image"), System.Drawing.Image)
        Me.PictureBoxRlyKeyDia.Location = New System.Drawing.Point(585, 258)
        Me.PictureBoxRlyKeyDia.Name = "PictureBoxRlyKeyDia"
        Me.PictureBoxRlyKeyDia.Size = New System.Drawing.Size(112, 130)
        Me.PictureBoxRlyKeyDia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRlyKeyDia.TabIndex = 398
        Me.PictureBoxRlyKeyDia.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(137, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 20)
        Me.Label3.TabIndex = 268
        Me.Label3.Text = "Relay Function :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panelrelay
        '
        Me.Panelrelay.Controls.Add(Me.Label90)
        Me.Panelrelay.Controls.Add(Me.lblSetpointA)
        Me.Panelrelay.Controls.Add(Me.LabelRlySource)
        Me.Panelrelay.Controls.Add(Me.cboRelaySource)
        Me.Panelrelay.Controls.Add(Me.lblHighBandA)
        Me.Panelrelay.Controls.Add(Me.RelayA_title)
        Me.Panelrelay.Controls.Add(Me.SetPoint_A)
        Me.Panelrelay.Controls.Add(Me.lblDeadBandA)
        Me.Panelrelay.Controls.Add(Me.LowBand_A)
        Me.Panelrelay.Controls.Add(Me.HighBand_A)
        Me.Panelrelay.Controls.Add(Me.DeadBand_A)
        Me.Panelrelay.Location = New System.Drawing.Point(285, 51)
        Me.Panelrelay.Name = "Panelrelay"
        Me.Panelrelay.Size = New System.Drawing.Size(367, 173)
        Me.Panelrelay.TabIndex = 267
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(26, 39)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(124, 20)
        Me.Label90.TabIndex = 398
        Me.Label90.Text = "Relay Title :"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSetpointA
        '
        Me.lblSetpointA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetpointA.Location = New System.Drawing.Point(56, 68)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(94, 20)
        Me.lblSetpointA.TabIndex = 395
        Me.lblSetpointA.Text = "Set Point :"
        Me.lblSetpointA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelRlySource
        '
        Me.LabelRlySource.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRlySource.Location = New System.Drawing.Point(35, 14)
        Me.LabelRlySource.Name = "LabelRlySource"
        Me.LabelRlySource.Size = New System.Drawing.Size(115, 20)
        Me.LabelRlySource.TabIndex = 252
        Me.LabelRlySource.Text = "Relay Source :"
        Me.LabelRlySource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRelaySource
        '
        Me.cboRelaySource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelaySource.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelaySource.FormattingEnabled = True
        Me.cboRelaySource.Items.AddRange(New Object() {"Rh (%)", "Tamb ", "Dew Point ", "Delta Temperature"})
        Me.cboRelaySource.Location = New System.Drawing.Point(183, 13)
        Me.cboRelaySource.Name = "cboRelaySource"
        Me.cboRelaySource.Size = New System.Drawing.Size(116, 23)
        Me.cboRelaySource.TabIndex = 287
        '
        'lblHighBandA
        '
        Me.lblHighBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighBandA.Location = New System.Drawing.Point(56, 96)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(94, 20)
        Me.lblHighBandA.TabIndex = 396
        Me.lblHighBandA.Text = "High Band :"
        Me.lblHighBandA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RelayA_title
        '
        Me.RelayA_title.BackColor = System.Drawing.Color.AliceBlue
        Me.RelayA_title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RelayA_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.RelayA_title.ForeColor = System.Drawing.Color.Blue
        Me.RelayA_title.Location = New System.Drawing.Point(183, 41)
        Me.RelayA_title.MaxLength = 10
        Me.RelayA_title.Name = "RelayA_title"
        Me.RelayA_title.Size = New System.Drawing.Size(116, 20)
        Me.RelayA_title.TabIndex = 394
        Me.RelayA_title.Text = "RELAY "
        Me.RelayA_title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SetPoint_A
        '
        Me.SetPoint_A.DecimalPlaces = 1
        Me.SetPoint_A.ForeColor = System.Drawing.Color.Blue
        Me.SetPoint_A.Location = New System.Drawing.Point(183, 68)
        Me.SetPoint_A.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.SetPoint_A.Minimum = New Decimal(New Integer() {20, 0, 0, -2147483648})
        Me.SetPoint_A.Name = "SetPoint_A"
        Me.SetPoint_A.Size = New System.Drawing.Size(116, 22)
        Me.SetPoint_A.TabIndex = 258
        Me.SetPoint_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDeadBandA
        '
        Me.lblDeadBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeadBandA.Location = New System.Drawing.Point(56, 124)
        Me.lblDeadBandA.Name = "lblDeadBandA"
        Me.lblDeadBandA.Size = New System.Drawing.Size(94, 20)
        Me.lblDeadBandA.TabIndex = 397
        Me.lblDeadBandA.Text = "Dead Band :"
        Me.lblDeadBandA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LowBand_A
        '
        Me.LowBand_A.DecimalPlaces = 1
        Me.LowBand_A.ForeColor = System.Drawing.Color.Blue
        Me.LowBand_A.Location = New System.Drawing.Point(183, 96)
        Me.LowBand_A.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.LowBand_A.Minimum = New Decimal(New Integer() {20, 0, 0, -2147483648})
        Me.LowBand_A.Name = "LowBand_A"
        Me.LowBand_A.Size = New System.Drawing.Size(116, 22)
        Me.LowBand_A.TabIndex = 261
        Me.LowBand_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HighBand_A
        '
        Me.HighBand_A.DecimalPlaces = 1
        Me.HighBand_A.ForeColor = System.Drawing.Color.Blue
        Me.HighBand_A.Location = New System.Drawing.Point(183, 68)
        Me.HighBand_A.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.HighBand_A.Minimum = New Decimal(New Integer() {20, 0, 0, -2147483648})
        Me.HighBand_A.Name = "HighBand_A"
        Me.HighBand_A.Size = New System.Drawing.Size(116, 22)
        Me.HighBand_A.TabIndex = 259
        Me.HighBand_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DeadBand_A
        '
        Me.DeadBand_A.DecimalPlaces = 1
        Me.DeadBand_A.ForeColor = System.Drawing.Color.Blue
        Me.DeadBand_A.Location = New System.Drawing.Point(183, 124)
        Me.DeadBand_A.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.DeadBand_A.Name = "DeadBand_A"
        Me.DeadBand_A.Size = New System.Drawing.Size(116, 22)
        Me.DeadBand_A.TabIndex = 260
        Me.DeadBand_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboRelay_A_Action
        '
        Me.cboRelay_A_Action.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelay_A_Action.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelay_A_Action.FormattingEnabled = True
        Me.cboRelay_A_Action.Items.AddRange(New Object() {"OFF", "HIGH ALARM        (PV > Setpoint = On)", "HIGH CONTROL   (PV > Setpoint = Off)", "LOW ALARM         (PV < Setpoint = On)", "LOW CONTROL    (PV < Setpoint = Off)", "BAND  INSIDE       (PV Inside Band =  On)", "BAND  OUTSIDE   (PV Outside Band = On)", "BATTERY (Low = On)"})
        Me.cboRelay_A_Action.Location = New System.Drawing.Point(285, 22)
        Me.cboRelay_A_Action.Name = "cboRelay_A_Action"
        Me.cboRelay_A_Action.Size = New System.Drawing.Size(367, 23)
        Me.cboRelay_A_Action.TabIndex = 255
        '
        'Sensor
        '
        Me.Sensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Sensor.Controls.Add(Me.pnlTemperaturePreset)
        Me.Sensor.Controls.Add(Me.PresetRh)
        Me.Sensor.Controls.Add(Me.pnlRHPreset)
        Me.Sensor.Controls.Add(Me.PresetTa)
        Me.Sensor.Location = New System.Drawing.Point(4, 25)
        Me.Sensor.Name = "Sensor"
        Me.Sensor.Size = New System.Drawing.Size(943, 455)
        Me.Sensor.TabIndex = 6
        Me.Sensor.Text = "Sensor Options"
        '
        'pnlTemperaturePreset
        '
        Me.pnlTemperaturePreset.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.pnlTemperaturePreset.Controls.Add(Me.Label7)
        Me.pnlTemperaturePreset.Controls.Add(Me.Preset_Ta_value_F)
        Me.pnlTemperaturePreset.Controls.Add(Me.Label12)
        Me.pnlTemperaturePreset.Controls.Add(Me.Label10)
        Me.pnlTemperaturePreset.Controls.Add(Me.Preset_Ta_value)
        Me.pnlTemperaturePreset.Location = New System.Drawing.Point(250, 111)
        Me.pnlTemperaturePreset.Name = "pnlTemperaturePreset"
        Me.pnlTemperaturePreset.Size = New System.Drawing.Size(382, 36)
        Me.pnlTemperaturePreset.TabIndex = 388
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(332, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 16)
        Me.Label7.TabIndex = 333
        Me.Label7.Text = "°F"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Preset_Ta_value_F
        '
        Me.Preset_Ta_value_F.BackColor = System.Drawing.Color.Gainsboro
        Me.Preset_Ta_value_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preset_Ta_value_F.DecimalPlaces = 1
        Me.Preset_Ta_value_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preset_Ta_value_F.ForeColor = System.Drawing.Color.Blue
        Me.Preset_Ta_value_F.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Preset_Ta_value_F.Location = New System.Drawing.Point(264, 6)
        Me.Preset_Ta_value_F.Maximum = New Decimal(New Integer() {212, 0, 0, 0})
        Me.Preset_Ta_value_F.Minimum = New Decimal(New Integer() {22, 0, 0, -2147483648})
        Me.Preset_Ta_value_F.Name = "Preset_Ta_value_F"
        Me.Preset_Ta_value_F.Size = New System.Drawing.Size(66, 21)
        Me.Preset_Ta_value_F.TabIndex = 332
        Me.Preset_Ta_value_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Preset_Ta_value_F.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(200, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 16)
        Me.Label12.TabIndex = 331
        Me.Label12.Text = " °C"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(40, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 16)
        Me.Label10.TabIndex = 330
        Me.Label10.Text = "Set Point :"
        '
        'Preset_Ta_value
        '
        Me.Preset_Ta_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preset_Ta_value.DecimalPlaces = 1
        Me.Preset_Ta_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preset_Ta_value.ForeColor = System.Drawing.Color.Blue
        Me.Preset_Ta_value.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Preset_Ta_value.Location = New System.Drawing.Point(132, 6)
        Me.Preset_Ta_value.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.Preset_Ta_value.Name = "Preset_Ta_value"
        Me.Preset_Ta_value.Size = New System.Drawing.Size(66, 21)
        Me.Preset_Ta_value.TabIndex = 265
        Me.Preset_Ta_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PresetRh
        '
        Me.PresetRh.AutoSize = True
        Me.PresetRh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetRh.ForeColor = System.Drawing.Color.Black
        Me.PresetRh.Location = New System.Drawing.Point(40, 48)
        Me.PresetRh.Name = "PresetRh"
        Me.PresetRh.Size = New System.Drawing.Size(130, 20)
        Me.PresetRh.TabIndex = 329
        Me.PresetRh.Text = "Preset RH Signal"
        Me.PresetRh.UseVisualStyleBackColor = True
        '
        'pnlRHPreset
        '
        Me.pnlRHPreset.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.pnlRHPreset.Controls.Add(Me.Label15)
        Me.pnlRHPreset.Controls.Add(Me.Label93)
        Me.pnlRHPreset.Controls.Add(Me.Preset_RH_value)
        Me.pnlRHPreset.Location = New System.Drawing.Point(250, 41)
        Me.pnlRHPreset.Name = "pnlRHPreset"
        Me.pnlRHPreset.Size = New System.Drawing.Size(382, 38)
        Me.pnlRHPreset.TabIndex = 386
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(200, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(20, 16)
        Me.Label15.TabIndex = 389
        Me.Label15.Text = "%"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(40, 8)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(67, 16)
        Me.Label93.TabIndex = 330
        Me.Label93.Text = "Set Point :"
        '
        'Preset_RH_value
        '
        Me.Preset_RH_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preset_RH_value.DecimalPlaces = 1
        Me.Preset_RH_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preset_RH_value.ForeColor = System.Drawing.Color.Blue
        Me.Preset_RH_value.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Preset_RH_value.Location = New System.Drawing.Point(132, 6)
        Me.Preset_RH_value.Name = "Preset_RH_value"
        Me.Preset_RH_value.Size = New System.Drawing.Size(66, 21)
        Me.Preset_RH_value.TabIndex = 265
        Me.Preset_RH_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PresetTa
        '
        Me.PresetTa.AutoSize = True
        Me.PresetTa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetTa.ForeColor = System.Drawing.Color.Black
        Me.PresetTa.Location = New System.Drawing.Point(40, 118)
        Me.PresetTa.Name = "PresetTa"
        Me.PresetTa.Size = New System.Drawing.Size(188, 20)
        Me.PresetTa.TabIndex = 329
        Me.PresetTa.Text = "Preset Temperature Signal"
        Me.PresetTa.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Sensor)
        Me.TabControl1.Controls.Add(Me.Trip)
        Me.TabControl1.Controls.Add(Me.Display)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(4, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(951, 484)
        Me.TabControl1.TabIndex = 194
        '
        'DM650HM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1094, 610)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "DM650HM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DM650HM- RH  DISPLAY"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelCal.ResumeLayout(False)
        Me.PanelCorrectRH.ResumeLayout(False)
        Me.PanelCorrectRH.PerformLayout()
        CType(Me.HighRH_sample, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MidRH_sample, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowRH_sample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.NumericUpDownPassword4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPassword3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPassword2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPassword1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.RangedTablePanel.ResumeLayout(False)
        Me.RangedTablePanel.PerformLayout()
        CType(Me.NumericUpDownRange7_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange6_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange5_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange4_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange3_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange2_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange1_C, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Display.ResumeLayout(False)
        Me.PanelProfile.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Trip.ResumeLayout(False)
        CType(Me.PictureBoxRly1Dia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRlyKeyDia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelrelay.ResumeLayout(False)
        Me.Panelrelay.PerformLayout()
        CType(Me.SetPoint_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowBand_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighBand_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeadBand_A, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Sensor.ResumeLayout(False)
        Me.Sensor.PerformLayout()
        Me.pnlTemperaturePreset.ResumeLayout(False)
        Me.pnlTemperaturePreset.PerformLayout()
        CType(Me.Preset_Ta_value_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preset_Ta_value, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRHPreset.ResumeLayout(False)
        Me.pnlRHPreset.PerformLayout()
        CType(Me.Preset_RH_value, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
