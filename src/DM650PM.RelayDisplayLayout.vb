Partial Public Class DM650PM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(DM650PM))
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        ' 
        ' max_unit_pressure
        ' 
        Me.max_unit_pressure.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.max_unit_pressure.ForeColor = Color.Blue
        Me.max_unit_pressure.Location = New Point(307, 3)
        Me.max_unit_pressure.MaxLength = 10
        Me.max_unit_pressure.Name = "max_unit_pressure"
        Me.max_unit_pressure.ReadOnly = True
        Me.max_unit_pressure.Size = New Size(103, 22)
        Me.max_unit_pressure.TabIndex = 382
        Me.max_unit_pressure.Text = "  "
        Me.max_unit_pressure.TextAlign = HorizontalAlignment.Center
        Me.max_unit_pressure.WordWrap = False
        ' 
        ' min_unit_pressure
        ' 
        Me.min_unit_pressure.BackColor = Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.min_unit_pressure.BorderStyle = BorderStyle.FixedSingle
        Me.min_unit_pressure.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.min_unit_pressure.ForeColor = Color.Blue
        Me.min_unit_pressure.Location = New Point(169, 3)
        Me.min_unit_pressure.MaxLength = 10
        Me.min_unit_pressure.Name = "min_unit_pressure"
        Me.min_unit_pressure.ReadOnly = True
        Me.min_unit_pressure.Size = New Size(104, 22)
        Me.min_unit_pressure.TabIndex = 381
        Me.min_unit_pressure.Text = "  "
        Me.min_unit_pressure.TextAlign = HorizontalAlignment.Center
        Me.min_unit_pressure.WordWrap = False
        ' 
        ' DataGridProfile
        ' 
        Me.DataGridProfile.AllowUserToAddRows = False
        Me.DataGridProfile.AllowUserToDeleteRows = False
        Me.DataGridProfile.AllowUserToResizeColumns = False
        Me.DataGridProfile.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Format = "N3"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridProfile.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridProfile.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.DataGridProfile.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridProfile.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridProfile.BackgroundColor = Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGridProfile.BorderStyle = BorderStyle.None
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = SystemColors.Control
        DataGridViewCellStyle2.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = SystemColors.HighlightText
        Me.DataGridProfile.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridProfile.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridProfile.Location = New Point(632, 3)
        Me.DataGridProfile.Name = "DataGridProfile"
        Me.DataGridProfile.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.Format = "N3"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridProfile.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridProfile.Size = New Size(294, 438)
        Me.DataGridProfile.TabIndex = 338
        ' 
        ' RelaySelect
        ' 
        Me.RelaySelect.BackColor = Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.RelaySelect.Controls.Add(Me.LabelRly1Dia)
        Me.RelaySelect.Controls.Add(Me.LabelRlyKeyDia)
        Me.RelaySelect.Controls.Add(Me.PictureBoxRly1Dia)
        Me.RelaySelect.Controls.Add(Me.PictureBoxRlyKeyDia)
        Me.RelaySelect.Controls.Add(Me.ButtonConDiagram)
        Me.RelaySelect.Controls.Add(Me.Label3)
        Me.RelaySelect.Controls.Add(Me.Panelrelay)
        Me.RelaySelect.Controls.Add(Me.cboRelay_Action)
        Me.RelaySelect.Location = New Point(4, 25)
        Me.RelaySelect.Name = "RelaySelect"
        Me.RelaySelect.Size = New Size(943, 455)
        Me.RelaySelect.TabIndex = 4
        Me.RelaySelect.Text = "Relay Options"
        ' 
        ' LabelRly1Dia
        ' 
        Me.LabelRly1Dia.Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRly1Dia.Location = New Point(239, 224)
        Me.LabelRly1Dia.Name = "LabelRly1Dia"
        Me.LabelRly1Dia.Size = New Size(261, 28)
        Me.LabelRly1Dia.TabIndex = 401
        Me.LabelRly1Dia.Text = "Relay  Function Diagram:"
        Me.LabelRly1Dia.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' LabelRlyKeyDia
        ' 
        Me.LabelRlyKeyDia.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRlyKeyDia.Location = New Point(584, 224)
        Me.LabelRlyKeyDia.Name = "LabelRlyKeyDia"
        Me.LabelRlyKeyDia.Size = New Size(112, 26)
        Me.LabelRlyKeyDia.TabIndex = 400
        Me.LabelRlyKeyDia.Text = "Key:"
        Me.LabelRlyKeyDia.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' PictureBoxRly1Dia
        ' 
        Me.PictureBoxRly1Dia.Image = CType(resources.GetObject("PictureBoxRly1Dia.Image"), Image)
        Me.PictureBoxRly1Dia.Location = New Point(243, 255)
        Me.PictureBoxRly1Dia.Name = "PictureBoxRly1Dia"
        Me.PictureBoxRly1Dia.Size = New Size(335, 193)
        Me.PictureBoxRly1Dia.SizeMode = PictureBoxSizeMode.StretchImage
        Me.PictureBoxRly1Dia.TabIndex = 399
        Me.PictureBoxRly1Dia.TabStop = False
        ' 
        ' PictureBoxRlyKeyDia
        ' 
        Me.PictureBoxRlyKeyDia.Image = CType(resources.GetObject("PictureBoxRlyKeyDia.Image"), Image)
        Me.PictureBoxRlyKeyDia.Location = New Point(584, 255)
        Me.PictureBoxRlyKeyDia.Name = "PictureBoxRlyKeyDia"
        Me.PictureBoxRlyKeyDia.Size = New Size(112, 130)
        Me.PictureBoxRlyKeyDia.SizeMode = PictureBoxSizeMode.StretchImage
        Me.PictureBoxRlyKeyDia.TabIndex = 398
        Me.PictureBoxRlyKeyDia.TabStop = False
        ' 
        ' ButtonConDiagram
        ' 
        Me.ButtonConDiagram.BackColor = Color.Gainsboro
        Me.ButtonConDiagram.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonConDiagram.Location = New Point(670, 18)
        Me.ButtonConDiagram.Name = "ButtonConDiagram"
        Me.ButtonConDiagram.Size = New Size(169, 25)
        Me.ButtonConDiagram.TabIndex = 396
        Me.ButtonConDiagram.Text = "Connection Diagram"
        Me.ButtonConDiagram.UseVisualStyleBackColor = False
        ' 
        ' Label3
        ' 
        Me.Label3.Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New Point(40, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New Size(238, 20)
        Me.Label3.TabIndex = 395
        Me.Label3.Text = "Relay Pressure Function :"
        Me.Label3.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Panelrelay
        ' 
        Me.Panelrelay.BackColor = Color.Transparent
        Me.Panelrelay.Controls.Add(Me.Relay_title)
        Me.Panelrelay.Controls.Add(Me.lblSetpointA)
        Me.Panelrelay.Controls.Add(Me.lblHighBandA)
        Me.Panelrelay.Controls.Add(Me.lblDeadBandA)
        Me.Panelrelay.Controls.Add(Me.Label90)
        Me.Panelrelay.Controls.Add(Me.SetPoint)
        Me.Panelrelay.Controls.Add(Me.HighBand)
        Me.Panelrelay.Controls.Add(Me.lblOut1ProcessUnits)
        Me.Panelrelay.Controls.Add(Me.DeadBand)
        Me.Panelrelay.Controls.Add(Me.LowBand)
        Me.Panelrelay.Location = New Point(284, 49)
        Me.Panelrelay.Name = "Panelrelay"
        Me.Panelrelay.Size = New Size(555, 164)
        Me.Panelrelay.TabIndex = 267
        ' 
        ' Relay_title
        ' 
        Me.Relay_title.BackColor = Color.AliceBlue
        Me.Relay_title.BorderStyle = BorderStyle.FixedSingle
        Me.Relay_title.Font = New Font("Microsoft Sans Serif", 8.25!)
        Me.Relay_title.ForeColor = Color.Blue
        Me.Relay_title.Location = New Point(166, 22)
        Me.Relay_title.MaxLength = 10
        Me.Relay_title.Name = "Relay_title"
        Me.Relay_title.Size = New Size(177, 20)
        Me.Relay_title.TabIndex = 394
        Me.Relay_title.Text = "RELAY "
        Me.Relay_title.TextAlign = HorizontalAlignment.Center
        ' 
        ' lblSetpointA
        ' 
        Me.lblSetpointA.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetpointA.Location = New Point(29, 69)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New Size(94, 20)
        Me.lblSetpointA.TabIndex = 398
        Me.lblSetpointA.Text = "Set Point :"
        Me.lblSetpointA.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' lblHighBandA
        ' 
        Me.lblHighBandA.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighBandA.Location = New Point(29, 99)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New Size(94, 20)
        Me.lblHighBandA.TabIndex = 399
        Me.lblHighBandA.Text = "High Band :"
        Me.lblHighBandA.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' lblDeadBandA
        ' 
        Me.lblDeadBandA.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeadBandA.Location = New Point(29, 129)
        Me.lblDeadBandA.Name = "lblDeadBandA"
        Me.lblDeadBandA.Size = New Size(94, 20)
        Me.lblDeadBandA.TabIndex = 400
        Me.lblDeadBandA.Text = "Dead Band :"
        Me.lblDeadBandA.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label90
        ' 
        Me.Label90.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New Point(15, 20)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New Size(108, 20)
        Me.Label90.TabIndex = 267
        Me.Label90.Text = "Relay Title :"
        Me.Label90.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' SetPoint
        ' 
        Me.SetPoint.DecimalPlaces = 3
        Me.SetPoint.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.SetPoint.ForeColor = Color.Blue
        Me.SetPoint.Location = New Point(166, 67)
        Me.SetPoint.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.SetPoint.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.SetPoint.Name = "SetPoint"
        Me.SetPoint.Size = New Size(177, 24)
        Me.SetPoint.TabIndex = 258
        Me.SetPoint.TextAlign = HorizontalAlignment.Center
        ' 
        ' HighBand
        ' 
        Me.HighBand.DecimalPlaces = 3
        Me.HighBand.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.HighBand.ForeColor = Color.Blue
        Me.HighBand.Location = New Point(166, 68)
        Me.HighBand.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.HighBand.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.HighBand.Name = "HighBand"
        Me.HighBand.Size = New Size(177, 24)
        Me.HighBand.TabIndex = 259
        Me.HighBand.TextAlign = HorizontalAlignment.Center
        ' 
        ' lblOut1ProcessUnits
        ' 
        Me.lblOut1ProcessUnits.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1ProcessUnits.ForeColor = Color.MediumBlue
        Me.lblOut1ProcessUnits.Location = New Point(164, 46)
        Me.lblOut1ProcessUnits.Name = "lblOut1ProcessUnits"
        Me.lblOut1ProcessUnits.Size = New Size(179, 19)
        Me.lblOut1ProcessUnits.TabIndex = 254
        Me.lblOut1ProcessUnits.Text = "P.S.I."
        ' 
        ' DeadBand
        ' 
        Me.DeadBand.DecimalPlaces = 3
        Me.DeadBand.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.DeadBand.ForeColor = Color.Blue
        Me.DeadBand.Location = New Point(166, 127)
        Me.DeadBand.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.DeadBand.Name = "DeadBand"
        Me.DeadBand.Size = New Size(177, 24)
        Me.DeadBand.TabIndex = 260
        Me.DeadBand.TextAlign = HorizontalAlignment.Center
        ' 
        ' LowBand
        ' 
        Me.LowBand.DecimalPlaces = 3
        Me.LowBand.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.LowBand.ForeColor = Color.Blue
        Me.LowBand.Location = New Point(166, 97)
        Me.LowBand.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.LowBand.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.LowBand.Name = "LowBand"
        Me.LowBand.Size = New Size(177, 24)
        Me.LowBand.TabIndex = 261
        Me.LowBand.TextAlign = HorizontalAlignment.Center
        ' 
        ' cboRelay_Action
        ' 
        Me.cboRelay_Action.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cboRelay_Action.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelay_Action.FormattingEnabled = True
        Me.cboRelay_Action.Items.AddRange(New Object() {"OFF", "HIGH ALARM        (PV > Setpoint = On)", "HIGH CONTROL   (PV > Setpoint = Off)", "LOW ALARM         (PV < Setpoint = On)", "LOW CONTROL    (PV < Setpoint = Off)", "BAND  INSIDE        (PV Inside Band =  On)", "BAND  OUTSIDE    (PV Outside Band = On)", "BATTERY                (Low = On)"})
        Me.cboRelay_Action.Location = New Point(284, 20)
        Me.cboRelay_Action.Name = "cboRelay_Action"
        Me.cboRelay_Action.Size = New Size(367, 23)
        Me.cboRelay_Action.TabIndex = 255
        ' 
        ' DisplayOptions
        ' 
        Me.DisplayOptions.BackColor = Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DisplayOptions.Controls.Add(Me.pnlDisplayOptions)
        Me.DisplayOptions.Controls.Add(Me.PanelLedOptions)
        Me.DisplayOptions.Location = New Point(4, 25)
        Me.DisplayOptions.Name = "DisplayOptions"
        Me.DisplayOptions.Size = New Size(943, 455)
        Me.DisplayOptions.TabIndex = 5
        Me.DisplayOptions.Text = "Basic Display Options"
        ' 
        ' pnlDisplayOptions
        ' 
        Me.pnlDisplayOptions.BackColor = Color.LightCyan
        Me.pnlDisplayOptions.BorderStyle = BorderStyle.FixedSingle
        Me.pnlDisplayOptions.Controls.Add(Me.displayVariable)
        Me.pnlDisplayOptions.Controls.Add(Me.UpdateRate)
        Me.pnlDisplayOptions.Controls.Add(Me.temperatureunits)
        Me.pnlDisplayOptions.Controls.Add(Me.Label17)
        Me.pnlDisplayOptions.Controls.Add(Me.Label18)
        Me.pnlDisplayOptions.Controls.Add(Me.Label87)
        Me.pnlDisplayOptions.Controls.Add(Me.Label16)
        Me.pnlDisplayOptions.Location = New Point(21, 20)
        Me.pnlDisplayOptions.Name = "pnlDisplayOptions"
        Me.pnlDisplayOptions.Size = New Size(901, 103)
        Me.pnlDisplayOptions.TabIndex = 441
        ' 
        ' displayVariable
        ' 
        Me.displayVariable.AutoCompleteCustomSource.AddRange(New String() {"Pressure", "Pressure + Units", "Pressure _ Units + Temperature"})
        Me.displayVariable.DropDownStyle = ComboBoxStyle.DropDownList
        Me.displayVariable.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.displayVariable.FormattingEnabled = True
        Me.displayVariable.Items.AddRange(New Object() {"Pressure", "Pressure + Units", "Pressure + Units + Temperature "})
        Me.displayVariable.Location = New Point(145, 68)
        Me.displayVariable.Margin = New Padding(3, 4, 3, 4)
        Me.displayVariable.Name = "displayVariable"
        Me.displayVariable.Size = New Size(316, 26)
        Me.displayVariable.TabIndex = 430
        ' 
        ' UpdateRate
        ' 
        Me.UpdateRate.AutoCompleteCustomSource.AddRange(New String() {"Temperature (00000.0)", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.UpdateRate.DropDownStyle = ComboBoxStyle.DropDownList
        Me.UpdateRate.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateRate.FormattingEnabled = True
        Me.UpdateRate.Items.AddRange(New Object() {"5 Second", "1 Second"})
        Me.UpdateRate.Location = New Point(146, 34)
        Me.UpdateRate.Margin = New Padding(3, 4, 3, 4)
        Me.UpdateRate.Name = "UpdateRate"
        Me.UpdateRate.Size = New Size(120, 26)
        Me.UpdateRate.TabIndex = 435
        ' 
        ' temperatureunits
        ' 
        Me.temperatureunits.AutoCompleteCustomSource.AddRange(New String() {"Temperature (00000.0)", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.temperatureunits.DropDownStyle = ComboBoxStyle.DropDownList
        Me.temperatureunits.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.temperatureunits.FormattingEnabled = True
        Me.temperatureunits.Items.AddRange(New Object() {"deg C", "deg F"})
        Me.temperatureunits.Location = New Point(688, 68)
        Me.temperatureunits.Margin = New Padding(3, 4, 3, 4)
        Me.temperatureunits.Name = "temperatureunits"
        Me.temperatureunits.Size = New Size(101, 26)
        Me.temperatureunits.TabIndex = 387
        ' 
        ' Label17
        ' 
        Me.Label17.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New Point(36, 42)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New Size(100, 25)
        Me.Label17.TabIndex = 438
        Me.Label17.Text = "Update Rate :"
        ' 
        ' Label18
        ' 
        Me.Label18.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New Point(58, 71)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New Size(80, 25)
        Me.Label18.TabIndex = 437
        Me.Label18.Text = "Variables :"
        ' 
        ' Label87
        ' 
        Me.Label87.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New Point(541, 71)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New Size(141, 25)
        Me.Label87.TabIndex = 436
        Me.Label87.Text = "Temperature Units :"
        ' 
        ' Label16
        ' 
        Me.Label16.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New Point(1, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New Size(181, 25)
        Me.Label16.TabIndex = 428
        Me.Label16.Text = "Display Options :"
        ' 
        ' PanelLedOptions
        ' 
        Me.PanelLedOptions.BackColor = Color.LightCyan
        Me.PanelLedOptions.BorderStyle = BorderStyle.FixedSingle
        Me.PanelLedOptions.Controls.Add(Me.Label39)
        Me.PanelLedOptions.Controls.Add(Me.BatteryAlert)
        Me.PanelLedOptions.Controls.Add(Me.TripAlert)
        Me.PanelLedOptions.Location = New Point(21, 140)
        Me.PanelLedOptions.Name = "PanelLedOptions"
        Me.PanelLedOptions.Size = New Size(901, 62)
        Me.PanelLedOptions.TabIndex = 439
        ' 
        ' Label39
        ' 
        Me.Label39.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New Point(1, 1)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New Size(212, 25)
        Me.Label39.TabIndex = 428
        Me.Label39.Text = " Alert LED Flash Options :"
        ' 
        ' BatteryAlert
        ' 
        Me.BatteryAlert.AutoSize = True
        Me.BatteryAlert.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.BatteryAlert.Location = New Point(238, 17)
        Me.BatteryAlert.Name = "BatteryAlert"
        Me.BatteryAlert.Size = New Size(73, 22)
        Me.BatteryAlert.TabIndex = 397
        Me.BatteryAlert.Text = "Battery"
        Me.BatteryAlert.UseVisualStyleBackColor = True
        ' 
        ' TripAlert
        ' 
        Me.TripAlert.AutoSize = True
        Me.TripAlert.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.TripAlert.Location = New Point(379, 17)
        Me.TripAlert.Name = "TripAlert"
        Me.TripAlert.Size = New Size(95, 22)
        Me.TripAlert.TabIndex = 398
        Me.TripAlert.Text = "Relay (on)"
        Me.TripAlert.UseVisualStyleBackColor = True
        ' 
        ' TabPage2
        ' 
        Me.TabPage2.BackColor = Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.AdvancedModeCheckBox)
        Me.TabPage2.Controls.Add(Me.AlertMessageCheckBox)
        Me.TabPage2.Controls.Add(Me.LabelDisplayMenu)
        Me.TabPage2.Controls.Add(Me.ResetRangesButton)
        Me.TabPage2.Controls.Add(Me.Panel10)
        Me.TabPage2.Controls.Add(Me.LabelMsgBHeader)
        Me.TabPage2.Controls.Add(Me.LabelMsgAHeader)
        Me.TabPage2.Controls.Add(Me.LabelAlertHeader)
        Me.TabPage2.Controls.Add(Me.LabelRangeHeader)
        Me.TabPage2.Controls.Add(Me.ComboBoxrelaymessage_off_A)
        Me.TabPage2.Controls.Add(Me.ComboBoxrelaymessage_on_A)
        Me.TabPage2.Controls.Add(Me.labelMessage11Off)
        Me.TabPage2.Controls.Add(Me.labelMessage11On)
        Me.TabPage2.Controls.Add(Me.lblRelayMessage)
        Me.TabPage2.Controls.Add(Me.TextBoxSensorError)
        Me.TabPage2.Controls.Add(Me.TextBoxMsgDisplay)
        Me.TabPage2.Controls.Add(Me.LabelNumber0)
        Me.TabPage2.Controls.Add(Me.LabelMessageHeader)
        Me.TabPage2.Controls.Add(Me.LabelNumberHeader)
        Me.TabPage2.Controls.Add(Me.TextBoxTimeDateNow)
        Me.TabPage2.Controls.Add(Me.LabelNumber10)
        Me.TabPage2.Controls.Add(Me.LabelNumber9)
        Me.TabPage2.Controls.Add(Me.LabelNumber8)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage6)
        Me.TabPage2.Controls.Add(Me.LabelNumber7)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage5)
        Me.TabPage2.Controls.Add(Me.LabelNumber6)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage4)
        Me.TabPage2.Controls.Add(Me.LabelNumber5)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage3)
        Me.TabPage2.Controls.Add(Me.LabelNumber4)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage2)
        Me.TabPage2.Controls.Add(Me.LabelNumber3)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage1)
        Me.TabPage2.Controls.Add(Me.LabelNumber1)
        Me.TabPage2.Controls.Add(Me.LabelNumber2)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage0)
        Me.TabPage2.Location = New Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New Padding(3)
        Me.TabPage2.Size = New Size(943, 455)
        Me.TabPage2.TabIndex = 8
        Me.TabPage2.Text = "Advanced Display Options"
        ' 
        ' Label9
        ' 
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = Color.Transparent
        Me.Label9.Location = New Point(507, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New Size(366, 16)
        Me.Label9.TabIndex = 539
        Me.Label9.Text = "Advanced display options are not advised below -5 °C (23°F)"
        ' 
        ' Label15
        ' 
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = Color.Transparent
        Me.Label15.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = Color.OrangeRed
        Me.Label15.Location = New Point(385, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New Size(116, 18)
        Me.Label15.TabIndex = 540
        Me.Label15.Text = "Please Note :-"
        ' 
        ' AdvancedModeCheckBox
        ' 
        Me.AdvancedModeCheckBox.AutoSize = True
        Me.AdvancedModeCheckBox.CheckAlign = ContentAlignment.MiddleRight
        Me.AdvancedModeCheckBox.Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.AdvancedModeCheckBox.Location = New Point(14, 8)
        Me.AdvancedModeCheckBox.Name = "AdvancedModeCheckBox"
        Me.AdvancedModeCheckBox.Size = New Size(308, 24)
        Me.AdvancedModeCheckBox.TabIndex = 505
        Me.AdvancedModeCheckBox.Text = "Enable Advanced Messaging Mode"
        Me.AdvancedModeCheckBox.UseVisualStyleBackColor = True
        ' 
        ' AlertMessageCheckBox
        ' 
        Me.AlertMessageCheckBox.AutoSize = True
        Me.AlertMessageCheckBox.BackColor = Color.Transparent
        Me.AlertMessageCheckBox.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.AlertMessageCheckBox.Location = New Point(533, 417)
        Me.AlertMessageCheckBox.Name = "AlertMessageCheckBox"
        Me.AlertMessageCheckBox.Size = New Size(293, 22)
        Me.AlertMessageCheckBox.TabIndex = 452
        Me.AlertMessageCheckBox.Text = "Msg B displays Alert Status when in Alert"
        Me.AlertMessageCheckBox.UseVisualStyleBackColor = False
        ' 
        ' LabelDisplayMenu
        ' 
        Me.LabelDisplayMenu.BackColor = Color.Transparent
        Me.LabelDisplayMenu.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDisplayMenu.Location = New Point(20, 49)
        Me.LabelDisplayMenu.Name = "LabelDisplayMenu"
        Me.LabelDisplayMenu.Size = New Size(458, 20)
        Me.LabelDisplayMenu.TabIndex = 504
        Me.LabelDisplayMenu.Text = "Display Menu (MsgA MsgB Displayed Alternatively)"
        ' 
        ' ResetRangesButton
        ' 
        Me.ResetRangesButton.Location = New Point(408, 417)
        Me.ResetRangesButton.Name = "ResetRangesButton"
        Me.ResetRangesButton.Size = New Size(62, 23)
        Me.ResetRangesButton.TabIndex = 503
        Me.ResetRangesButton.Text = "Reset"
        Me.ResetRangesButton.UseVisualStyleBackColor = True
        ' 
        ' Panel10
        ' 
        Me.Panel10.BackColor = Color.Transparent
        Me.Panel10.Controls.Add(Me.RangedTablePanel)
        Me.Panel10.Location = New Point(23, 96)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New Size(453, 313)
        Me.Panel10.TabIndex = 502
        ' 
        ' RangedTablePanel
        ' 
        Me.RangedTablePanel.BackColor = Color.Transparent
        Me.RangedTablePanel.CellBorderStyle = TableLayoutPanelCellBorderStyle.[Single]
        Me.RangedTablePanel.ColumnCount = 6
        Me.RangedTablePanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 22.37801F))
        Me.RangedTablePanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 6.175793F))
        Me.RangedTablePanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 22.48099F))
        Me.RangedTablePanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 18.9685F))
        Me.RangedTablePanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 14.55723F))
        Me.RangedTablePanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 15.43948F))
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA0, 4, 0)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange5, 2, 5)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange4, 2, 4)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange3, 2, 3)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange2, 2, 2)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange1, 2, 1)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange0, 2, 0)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange7, 0, 7)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange6, 0, 6)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange5, 0, 5)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange4, 0, 4)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange3, 0, 3)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange2, 0, 2)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange1, 0, 1)
        Me.RangedTablePanel.Controls.Add(Me.lblRange7, 1, 7)
        Me.RangedTablePanel.Controls.Add(Me.lblRange5, 1, 5)
        Me.RangedTablePanel.Controls.Add(Me.lblRange4, 1, 4)
        Me.RangedTablePanel.Controls.Add(Me.lblRange3, 1, 3)
        Me.RangedTablePanel.Controls.Add(Me.lblRange2, 1, 2)
        Me.RangedTablePanel.Controls.Add(Me.lblRange0, 1, 0)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgB7, 5, 7)
        Me.RangedTablePanel.Controls.Add(Me.lblRange1, 1, 1)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA7, 4, 7)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgB6, 5, 6)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA6, 4, 6)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgB5, 5, 5)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA5, 4, 5)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgB4, 5, 4)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA4, 4, 4)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgB3, 5, 3)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA3, 4, 3)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgB2, 5, 2)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA2, 4, 2)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA1, 4, 1)
        Me.RangedTablePanel.Controls.Add(Me.CheckBoxAlert7, 3, 7)
        Me.RangedTablePanel.Controls.Add(Me.CheckBoxAlert6, 3, 6)
        Me.RangedTablePanel.Controls.Add(Me.CheckBoxAlert5, 3, 5)
        Me.RangedTablePanel.Controls.Add(Me.CheckBoxAlert4, 3, 4)
        Me.RangedTablePanel.Controls.Add(Me.CheckBoxAlert3, 3, 3)
        Me.RangedTablePanel.Controls.Add(Me.CheckBoxAlert2, 3, 2)
        Me.RangedTablePanel.Controls.Add(Me.CheckBoxAlert0, 3, 0)
        Me.RangedTablePanel.Controls.Add(Me.CheckBoxAlert1, 3, 1)
        Me.RangedTablePanel.Controls.Add(Me.lblRange6, 1, 6)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgB1, 5, 1)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgB0, 5, 0)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange6, 2, 6)
        Me.RangedTablePanel.Dock = DockStyle.Fill
        Me.RangedTablePanel.Location = New Point(0, 0)
        Me.RangedTablePanel.Name = "RangedTablePanel"
        Me.RangedTablePanel.RowCount = 8
        Me.RangedTablePanel.RowStyles.Add(New RowStyle(SizeType.Percent, 12.5F))
        Me.RangedTablePanel.RowStyles.Add(New RowStyle(SizeType.Percent, 12.5F))
        Me.RangedTablePanel.RowStyles.Add(New RowStyle(SizeType.Percent, 12.5F))
        Me.RangedTablePanel.RowStyles.Add(New RowStyle(SizeType.Percent, 12.5F))
        Me.RangedTablePanel.RowStyles.Add(New RowStyle(SizeType.Percent, 12.5F))
        Me.RangedTablePanel.RowStyles.Add(New RowStyle(SizeType.Percent, 12.5F))
        Me.RangedTablePanel.RowStyles.Add(New RowStyle(SizeType.Percent, 12.5F))
        Me.RangedTablePanel.RowStyles.Add(New RowStyle(SizeType.Percent, 12.5F))
        Me.RangedTablePanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        Me.RangedTablePanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        Me.RangedTablePanel.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        Me.RangedTablePanel.Size = New Size(453, 313)
        Me.RangedTablePanel.TabIndex = 0
        ' 
        ' ComboBoxMsgA0
        ' 
        Me.ComboBoxMsgA0.Anchor = AnchorStyles.None
        Me.ComboBoxMsgA0.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA0.FormattingEnabled = True
        Me.ComboBoxMsgA0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgA0.Location = New Point(318, 9)
        Me.ComboBoxMsgA0.Name = "ComboBoxMsgA0"
        Me.ComboBoxMsgA0.Size = New Size(58, 24)
        Me.ComboBoxMsgA0.TabIndex = 299
        ' 
        ' LabelCopyRange5
        ' 
        Me.LabelCopyRange5.Anchor = AnchorStyles.None
        Me.LabelCopyRange5.BackColor = Color.Gainsboro
        Me.LabelCopyRange5.BorderStyle = BorderStyle.FixedSingle
        Me.LabelCopyRange5.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange5.ForeColor = SystemColors.GrayText
        Me.LabelCopyRange5.Location = New Point(132, 203)
        Me.LabelCopyRange5.Name = "LabelCopyRange5"
        Me.LabelCopyRange5.Size = New Size(94, 24)
        Me.LabelCopyRange5.TabIndex = 329
        Me.LabelCopyRange5.Text = "0.000"
        Me.LabelCopyRange5.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LabelCopyRange4
        ' 
        Me.LabelCopyRange4.Anchor = AnchorStyles.None
        Me.LabelCopyRange4.BackColor = Color.Gainsboro
        Me.LabelCopyRange4.BorderStyle = BorderStyle.FixedSingle
        Me.LabelCopyRange4.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange4.ForeColor = SystemColors.GrayText
        Me.LabelCopyRange4.Location = New Point(132, 164)
        Me.LabelCopyRange4.Name = "LabelCopyRange4"
        Me.LabelCopyRange4.Size = New Size(94, 24)
        Me.LabelCopyRange4.TabIndex = 328
        Me.LabelCopyRange4.Text = "0.000"
        Me.LabelCopyRange4.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LabelCopyRange3
        ' 
        Me.LabelCopyRange3.Anchor = AnchorStyles.None
        Me.LabelCopyRange3.BackColor = Color.Gainsboro
        Me.LabelCopyRange3.BorderStyle = BorderStyle.FixedSingle
        Me.LabelCopyRange3.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange3.ForeColor = SystemColors.GrayText
        Me.LabelCopyRange3.Location = New Point(132, 125)
        Me.LabelCopyRange3.Name = "LabelCopyRange3"
        Me.LabelCopyRange3.Size = New Size(94, 24)
        Me.LabelCopyRange3.TabIndex = 327
        Me.LabelCopyRange3.Text = "0.000"
        Me.LabelCopyRange3.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LabelCopyRange2
        ' 
        Me.LabelCopyRange2.Anchor = AnchorStyles.None
        Me.LabelCopyRange2.BackColor = Color.Gainsboro
        Me.LabelCopyRange2.BorderStyle = BorderStyle.FixedSingle
        Me.LabelCopyRange2.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange2.ForeColor = SystemColors.GrayText
        Me.LabelCopyRange2.Location = New Point(132, 86)
        Me.LabelCopyRange2.Name = "LabelCopyRange2"
        Me.LabelCopyRange2.Size = New Size(94, 24)
        Me.LabelCopyRange2.TabIndex = 326
        Me.LabelCopyRange2.Text = "0.000"
        Me.LabelCopyRange2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LabelCopyRange1
        ' 
        Me.LabelCopyRange1.Anchor = AnchorStyles.None
        Me.LabelCopyRange1.BackColor = Color.Gainsboro
        Me.LabelCopyRange1.BorderStyle = BorderStyle.FixedSingle
        Me.LabelCopyRange1.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange1.ForeColor = SystemColors.GrayText
        Me.LabelCopyRange1.Location = New Point(132, 47)
        Me.LabelCopyRange1.Name = "LabelCopyRange1"
        Me.LabelCopyRange1.Size = New Size(94, 24)
        Me.LabelCopyRange1.TabIndex = 325
        Me.LabelCopyRange1.Text = "0.000"
        Me.LabelCopyRange1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LabelCopyRange0
        ' 
        Me.LabelCopyRange0.Anchor = AnchorStyles.None
        Me.LabelCopyRange0.BackColor = Color.Gainsboro
        Me.LabelCopyRange0.BorderStyle = BorderStyle.FixedSingle
        Me.LabelCopyRange0.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange0.ForeColor = SystemColors.GrayText
        Me.LabelCopyRange0.Location = New Point(132, 8)
        Me.LabelCopyRange0.Name = "LabelCopyRange0"
        Me.LabelCopyRange0.Size = New Size(94, 24)
        Me.LabelCopyRange0.TabIndex = 324
        Me.LabelCopyRange0.Text = "0.000"
        Me.LabelCopyRange0.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' NumericUpDownRange7
        ' 
        Me.NumericUpDownRange7.Anchor = AnchorStyles.None
        Me.NumericUpDownRange7.DecimalPlaces = 1
        Me.NumericUpDownRange7.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange7.Location = New Point(4, 281)
        Me.NumericUpDownRange7.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDownRange7.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.NumericUpDownRange7.Name = "NumericUpDownRange7"
        Me.NumericUpDownRange7.Size = New Size(93, 24)
        Me.NumericUpDownRange7.TabIndex = 320
        Me.NumericUpDownRange7.TextAlign = HorizontalAlignment.Center
        ' 
        ' NumericUpDownRange6
        ' 
        Me.NumericUpDownRange6.Anchor = AnchorStyles.None
        Me.NumericUpDownRange6.DecimalPlaces = 1
        Me.NumericUpDownRange6.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange6.Location = New Point(4, 242)
        Me.NumericUpDownRange6.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDownRange6.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.NumericUpDownRange6.Name = "NumericUpDownRange6"
        Me.NumericUpDownRange6.Size = New Size(93, 24)
        Me.NumericUpDownRange6.TabIndex = 318
        Me.NumericUpDownRange6.TextAlign = HorizontalAlignment.Center
        Me.NumericUpDownRange6.Value = New Decimal(New Integer() {3, 0, 0, 0})
        ' 
        ' NumericUpDownRange5
        ' 
        Me.NumericUpDownRange5.Anchor = AnchorStyles.None
        Me.NumericUpDownRange5.DecimalPlaces = 1
        Me.NumericUpDownRange5.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange5.Location = New Point(4, 203)
        Me.NumericUpDownRange5.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDownRange5.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.NumericUpDownRange5.Name = "NumericUpDownRange5"
        Me.NumericUpDownRange5.Size = New Size(93, 24)
        Me.NumericUpDownRange5.TabIndex = 316
        Me.NumericUpDownRange5.TextAlign = HorizontalAlignment.Center
        Me.NumericUpDownRange5.Value = New Decimal(New Integer() {6, 0, 0, 0})
        ' 
        ' NumericUpDownRange4
        ' 
        Me.NumericUpDownRange4.Anchor = AnchorStyles.None
        Me.NumericUpDownRange4.DecimalPlaces = 1
        Me.NumericUpDownRange4.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange4.Location = New Point(4, 164)
        Me.NumericUpDownRange4.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDownRange4.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.NumericUpDownRange4.Name = "NumericUpDownRange4"
        Me.NumericUpDownRange4.Size = New Size(93, 24)
        Me.NumericUpDownRange4.TabIndex = 314
        Me.NumericUpDownRange4.TextAlign = HorizontalAlignment.Center
        Me.NumericUpDownRange4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        ' 
        ' NumericUpDownRange3
        ' 
        Me.NumericUpDownRange3.Anchor = AnchorStyles.None
        Me.NumericUpDownRange3.DecimalPlaces = 1
        Me.NumericUpDownRange3.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange3.Location = New Point(4, 125)
        Me.NumericUpDownRange3.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDownRange3.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.NumericUpDownRange3.Name = "NumericUpDownRange3"
        Me.NumericUpDownRange3.Size = New Size(93, 24)
        Me.NumericUpDownRange3.TabIndex = 312
        Me.NumericUpDownRange3.TextAlign = HorizontalAlignment.Center
        Me.NumericUpDownRange3.Value = New Decimal(New Integer() {4, 0, 0, 0})
        ' 
        ' NumericUpDownRange2
        ' 
        Me.NumericUpDownRange2.Anchor = AnchorStyles.None
        Me.NumericUpDownRange2.DecimalPlaces = 1
        Me.NumericUpDownRange2.Font = New Font("Microsoft Sans Serif", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange2.Location = New Point(4, 86)
        Me.NumericUpDownRange2.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDownRange2.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.NumericUpDownRange2.Name = "NumericUpDownRange2"
        Me.NumericUpDownRange2.Size = New Size(93, 24)
        Me.NumericUpDownRange2.TabIndex = 310
    End Sub
End Class
