Partial Class DM650VI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM650VI))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'Label1
        '
        Me.Label1.Size = New System.Drawing.Size(575, 16)
        Me.Label1.TabIndex = 395
        Me.Label1.Text = "Digit 4 - 6  Null option used to eliminate digit roll by setting  digit to always" & _
    " read ""0"""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonConDiagram
        '
        Me.ButtonConDiagram.BackColor = System.Drawing.Color.Gainsboro
        Me.ButtonConDiagram.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonConDiagram.Location = New System.Drawing.Point(496, 131)
        Me.ButtonConDiagram.Name = "ButtonConDiagram"
        Me.ButtonConDiagram.Size = New System.Drawing.Size(127, 48)
        Me.ButtonConDiagram.TabIndex = 275
        Me.ButtonConDiagram.Text = "Connection Diagram"
        Me.ButtonConDiagram.UseVisualStyleBackColor = False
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
        Me.PanelSignalSet.Location = New System.Drawing.Point(1, 3)
        Me.PanelSignalSet.Name = "PanelSignalSet"
        Me.PanelSignalSet.Size = New System.Drawing.Size(623, 122)
        Me.PanelSignalSet.TabIndex = 404
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(14, 91)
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
        Me.MinSignal.Location = New System.Drawing.Point(98, 89)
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
        Me.Label67.Location = New System.Drawing.Point(198, 91)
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
        Me.MaxSignal.Location = New System.Drawing.Point(230, 89)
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
        Me.Label66.Location = New System.Drawing.Point(12, 38)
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
        Me.RadButtInmA.Location = New System.Drawing.Point(118, 38)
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
        Me.RadButtInVolts.Location = New System.Drawing.Point(230, 38)
        Me.RadButtInVolts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RadButtInVolts.Name = "RadButtInVolts"
        Me.RadButtInVolts.Size = New System.Drawing.Size(59, 19)
        Me.RadButtInVolts.TabIndex = 403
        Me.RadButtInVolts.TabStop = True
        Me.RadButtInVolts.Text = "± 50 V"
        Me.RadButtInVolts.UseVisualStyleBackColor = True
        '
        'PanelFixedIcon
        '
        Me.PanelFixedIcon.Controls.Add(Me.Label36)
        Me.PanelFixedIcon.Controls.Add(Me.TemperatureIcon)
        Me.PanelFixedIcon.Location = New System.Drawing.Point(295, 247)
        Me.PanelFixedIcon.Name = "PanelFixedIcon"
        Me.PanelFixedIcon.Size = New System.Drawing.Size(339, 46)
        Me.PanelFixedIcon.TabIndex = 401
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(18, 18)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(205, 16)
        Me.Label36.TabIndex = 399
        Me.Label36.Text = "Display Fixed Temperature Icon  "
        '
        'TemperatureIcon
        '
        Me.TemperatureIcon.AutoCompleteCustomSource.AddRange(New String() {"000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.TemperatureIcon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TemperatureIcon.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TemperatureIcon.FormattingEnabled = True
        Me.TemperatureIcon.Items.AddRange(New Object() {"Deg C", "Deg F", "Deg R", "Kelvin"})
        Me.TemperatureIcon.Location = New System.Drawing.Point(244, 13)
        Me.TemperatureIcon.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TemperatureIcon.Name = "TemperatureIcon"
        Me.TemperatureIcon.Size = New System.Drawing.Size(84, 26)
        Me.TemperatureIcon.TabIndex = 400
        '
        'PresetInput
        '
        Me.PresetInput.AutoSize = True
        Me.PresetInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetInput.ForeColor = System.Drawing.Color.Black
        Me.PresetInput.Location = New System.Drawing.Point(16, 135)
        Me.PresetInput.Name = "PresetInput"
        Me.PresetInput.Size = New System.Drawing.Size(219, 20)
        Me.PresetInput.TabIndex = 329
        Me.PresetInput.Text = "Preset Sensor Signal to Setpoint"
        Me.PresetInput.UseVisualStyleBackColor = True
        '
        'SetX_Y
        '
        Me.SetX_Y.AutoSize = True
        Me.SetX_Y.Location = New System.Drawing.Point(307, 348)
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
        Me.Label8.Location = New System.Drawing.Point(21, 349)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(280, 16)
        Me.Label8.TabIndex = 393
        Me.Label8.Text = "4. Option:- Select multipoint linearisation (X - Y)"
        '
        'lblHighDisplayRangeLabel
        '
        Me.lblHighDisplayRangeLabel.AutoSize = True
        Me.lblHighDisplayRangeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighDisplayRangeLabel.Location = New System.Drawing.Point(395, 313)
        Me.lblHighDisplayRangeLabel.Name = "lblHighDisplayRangeLabel"
        Me.lblHighDisplayRangeLabel.Size = New System.Drawing.Size(98, 16)
        Me.lblHighDisplayRangeLabel.TabIndex = 336
        Me.lblHighDisplayRangeLabel.Text = "@ High (20mA)"
        '
        'PV_Units
        '
        Me.PV_Units.BackColor = System.Drawing.Color.AliceBlue
        Me.PV_Units.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PV_Units.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PV_Units.ForeColor = System.Drawing.Color.Blue
        Me.PV_Units.Location = New System.Drawing.Point(144, 263)
        Me.PV_Units.MaxLength = 10
        Me.PV_Units.Name = "PV_Units"
        Me.PV_Units.Size = New System.Drawing.Size(103, 22)
        Me.PV_Units.TabIndex = 380
        Me.PV_Units.Text = "  "
        Me.PV_Units.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PV_Units.WordWrap = False
        '
        'ProfileOutHi
        '
        Me.ProfileOutHi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutHi.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutHi.ForeColor = System.Drawing.Color.Blue
        Me.ProfileOutHi.Location = New System.Drawing.Point(534, 311)
        Me.ProfileOutHi.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.ProfileOutHi.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.ProfileOutHi.Name = "ProfileOutHi"
        Me.ProfileOutHi.Size = New System.Drawing.Size(90, 24)
        Me.ProfileOutHi.TabIndex = 344
        Me.ProfileOutHi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileOutHi.Value = New Decimal(New Integer() {900000, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(20, 265)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 16)
        Me.Label14.TabIndex = 391
        Me.Label14.Text = "2. Set PV Units"
        '
        'ProfileOutLo
        '
        Me.ProfileOutLo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutLo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutLo.ForeColor = System.Drawing.Color.Blue
        Me.ProfileOutLo.Location = New System.Drawing.Point(260, 311)
        Me.ProfileOutLo.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.ProfileOutLo.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.ProfileOutLo.Name = "ProfileOutLo"
        Me.ProfileOutLo.Size = New System.Drawing.Size(100, 24)
        Me.ProfileOutLo.TabIndex = 343
        Me.ProfileOutLo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileOutLo.Value = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        '
        'lblLowDisplayRangeLabel
        '
        Me.lblLowDisplayRangeLabel.AutoSize = True
        Me.lblLowDisplayRangeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowDisplayRangeLabel.ForeColor = System.Drawing.Color.Black
        Me.lblLowDisplayRangeLabel.Location = New System.Drawing.Point(20, 313)
        Me.lblLowDisplayRangeLabel.Name = "lblLowDisplayRangeLabel"
        Me.lblLowDisplayRangeLabel.Size = New System.Drawing.Size(227, 16)
        Me.lblLowDisplayRangeLabel.TabIndex = 342
        Me.lblLowDisplayRangeLabel.Text = "3. Enter Display Range @ Low (0mA)"
        '
        'DisplayRange
        '
        Me.DisplayRange.AutoSize = True
        Me.DisplayRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayRange.ForeColor = System.Drawing.Color.Blue
        Me.DisplayRange.Location = New System.Drawing.Point(395, 219)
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
        Me.Label25.Location = New System.Drawing.Point(19, 219)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(220, 16)
        Me.Label25.TabIndex = 387
        Me.Label25.Text = "1. Set Display Type /Decimal Place"
        '
        'cboDecimalPlaces
        '
        Me.cboDecimalPlaces.AutoCompleteCustomSource.AddRange(New String() {"Temperature (00000.0)", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.cboDecimalPlaces.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDecimalPlaces.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDecimalPlaces.FormattingEnabled = True
        Me.cboDecimalPlaces.Items.AddRange(New Object() {"Temperature", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.cboDecimalPlaces.Location = New System.Drawing.Point(244, 214)
        Me.cboDecimalPlaces.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboDecimalPlaces.Name = "cboDecimalPlaces"
        Me.cboDecimalPlaces.Size = New System.Drawing.Size(143, 26)
        Me.cboDecimalPlaces.TabIndex = 386
        '
        'PresetValue
        '
        Me.PresetValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PresetValue.Controls.Add(Me.Label93)
        Me.PresetValue.Controls.Add(Me.Preset_signal_value)
        Me.PresetValue.Location = New System.Drawing.Point(267, 131)
        Me.PresetValue.Name = "PresetValue"
        Me.PresetValue.Size = New System.Drawing.Size(204, 32)
        Me.PresetValue.TabIndex = 385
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
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(13, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(477, 16)
        Me.Label5.TabIndex = 382
        Me.Label5.Text = "Configure Process Variable Range Important:- Follow Steps in Order"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelSegments
        '
        Me.PanelSegments.Controls.Add(Me.segments)
        Me.PanelSegments.Controls.Add(Me.Label4)
        Me.PanelSegments.Location = New System.Drawing.Point(394, 344)
        Me.PanelSegments.Name = "PanelSegments"
        Me.PanelSegments.Size = New System.Drawing.Size(239, 39)
        Me.PanelSegments.TabIndex = 349
        '
        'segments
        '
        Me.segments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.segments.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.segments.ForeColor = System.Drawing.Color.Blue
        Me.segments.Location = New System.Drawing.Point(171, 4)
        Me.segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.segments.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.segments.Name = "segments"
        Me.segments.Size = New System.Drawing.Size(59, 25)
        Me.segments.TabIndex = 315
        Me.segments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.segments.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 9)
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
        Me.DataGridProfile.Location = New System.Drawing.Point(656, 3)
        Me.DataGridProfile.Name = "DataGridProfile"
        Me.DataGridProfile.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridProfile.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridProfile.Size = New System.Drawing.Size(260, 438)
        Me.DataGridProfile.TabIndex = 338
        '
        'RelaySelect
        '
        Me.RelaySelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.RelaySelect.Controls.Add(Me.LabelRly1Dia)
        Me.RelaySelect.Controls.Add(Me.LabelRlyKeyDia)
        Me.RelaySelect.Controls.Add(Me.PictureBoxRly1Dia)
        Me.RelaySelect.Controls.Add(Me.PictureBoxRlyKeyDia)
        Me.RelaySelect.Controls.Add(Me.Panelrelay)
        Me.RelaySelect.Controls.Add(Me.Label3)
        Me.RelaySelect.Controls.Add(Me.cboRelay_Action)
        Me.RelaySelect.Location = New System.Drawing.Point(4, 25)
        Me.RelaySelect.Name = "RelaySelect"
        Me.RelaySelect.Size = New System.Drawing.Size(942, 458)
        Me.RelaySelect.TabIndex = 4
        Me.RelaySelect.Text = "Relay Options"
        '
        'LabelRly1Dia
        '
        Me.LabelRly1Dia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRly1Dia.Location = New System.Drawing.Point(257, 231)
        Me.LabelRly1Dia.Name = "LabelRly1Dia"
        Me.LabelRly1Dia.Size = New System.Drawing.Size(261, 28)
        Me.LabelRly1Dia.TabIndex = 401
        Me.LabelRly1Dia.Text = "Relay  Function Diagram:"
        Me.LabelRly1Dia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRlyKeyDia
        '
        Me.LabelRlyKeyDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRlyKeyDia.Location = New System.Drawing.Point(602, 231)
        Me.LabelRlyKeyDia.Name = "LabelRlyKeyDia"
        Me.LabelRlyKeyDia.Size = New System.Drawing.Size(112, 26)
        Me.LabelRlyKeyDia.TabIndex = 400
        Me.LabelRlyKeyDia.Text = "Key:"
        Me.LabelRlyKeyDia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxRly1Dia
        '
        Me.PictureBoxRly1Dia.Image = CType(resources.GetObject("PictureBoxRly1Dia.Image"), System.Drawing.Image)
        Me.PictureBoxRly1Dia.Location = New System.Drawing.Point(261, 262)
        Me.PictureBoxRly1Dia.Name = "PictureBoxRly1Dia"
        Me.PictureBoxRly1Dia.Size = New System.Drawing.Size(335, 193)
        Me.PictureBoxRly1Dia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRly1Dia.TabIndex = 399
        Me.PictureBoxRly1Dia.TabStop = False
        '
        'PictureBoxRlyKeyDia
        '
        Me.PictureBoxRlyKeyDia.Image = CType(resources.GetObject("PictureBoxRlyKeyDia.Image"), System.Drawing.Image)
        Me.PictureBoxRlyKeyDia.Location = New System.Drawing.Point(602, 262)
        Me.PictureBoxRlyKeyDia.Name = "PictureBoxRlyKeyDia"
        Me.PictureBoxRlyKeyDia.Size = New System.Drawing.Size(112, 130)
        Me.PictureBoxRlyKeyDia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRlyKeyDia.TabIndex = 398
        Me.PictureBoxRlyKeyDia.TabStop = False
        '
        'Panelrelay
        '
        Me.Panelrelay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelrelay.Controls.Add(Me.Label90)
        Me.Panelrelay.Controls.Add(Me.Relay_title)
        Me.Panelrelay.Controls.Add(Me.lblSetpointA)
        Me.Panelrelay.Controls.Add(Me.SetPoint)
        Me.Panelrelay.Controls.Add(Me.lblOut1ProcessUnits)
        Me.Panelrelay.Controls.Add(Me.DeadBand)
        Me.Panelrelay.Controls.Add(Me.lblHighBandA)
        Me.Panelrelay.Controls.Add(Me.lblDeadBandA)
        Me.Panelrelay.Controls.Add(Me.HighBand)
        Me.Panelrelay.Controls.Add(Me.LowBand)
        Me.Panelrelay.Location = New System.Drawing.Point(304, 58)
        Me.Panelrelay.Name = "Panelrelay"
        Me.Panelrelay.Size = New System.Drawing.Size(367, 170)
        Me.Panelrelay.TabIndex = 395
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(66, 8)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(103, 20)
        Me.Label90.TabIndex = 267
        Me.Label90.Text = "Relay Title :"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Relay_title
        '
        Me.Relay_title.BackColor = System.Drawing.Color.AliceBlue
        Me.Relay_title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Relay_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Relay_title.ForeColor = System.Drawing.Color.Blue
        Me.Relay_title.Location = New System.Drawing.Point(201, 10)
        Me.Relay_title.MaxLength = 10
        Me.Relay_title.Name = "Relay_title"
        Me.Relay_title.Size = New System.Drawing.Size(141, 20)
        Me.Relay_title.TabIndex = 394
        Me.Relay_title.Text = "RELAY "
        Me.Relay_title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSetpointA
        '
        Me.lblSetpointA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetpointA.Location = New System.Drawing.Point(16, 74)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(153, 20)
        Me.lblSetpointA.TabIndex = 253
        Me.lblSetpointA.Text = "Set Point :"
        Me.lblSetpointA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SetPoint
        '
        Me.SetPoint.DecimalPlaces = 1
        Me.SetPoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPoint.ForeColor = System.Drawing.Color.Blue
        Me.SetPoint.Location = New System.Drawing.Point(201, 74)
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
        Me.lblOut1ProcessUnits.Location = New System.Drawing.Point(13, 41)
        Me.lblOut1ProcessUnits.Name = "lblOut1ProcessUnits"
        Me.lblOut1ProcessUnits.Size = New System.Drawing.Size(191, 16)
        Me.lblOut1ProcessUnits.TabIndex = 254
        Me.lblOut1ProcessUnits.Text = "Enter in Process Unit"
        '
        'DeadBand
        '
        Me.DeadBand.DecimalPlaces = 1
        Me.DeadBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeadBand.ForeColor = System.Drawing.Color.Blue
        Me.DeadBand.Location = New System.Drawing.Point(201, 134)
        Me.DeadBand.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.DeadBand.Name = "DeadBand"
        Me.DeadBand.Size = New System.Drawing.Size(141, 22)
        Me.DeadBand.TabIndex = 260
        Me.DeadBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHighBandA
        '
        Me.lblHighBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighBandA.Location = New System.Drawing.Point(16, 102)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(153, 20)
        Me.lblHighBandA.TabIndex = 256
        Me.lblHighBandA.Text = "High Band :"
        Me.lblHighBandA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDeadBandA
        '
        Me.lblDeadBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeadBandA.Location = New System.Drawing.Point(16, 134)
        Me.lblDeadBandA.Name = "lblDeadBandA"
        Me.lblDeadBandA.Size = New System.Drawing.Size(153, 20)
        Me.lblDeadBandA.TabIndex = 257
        Me.lblDeadBandA.Text = "Dead Band :"
        Me.lblDeadBandA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HighBand
        '
        Me.HighBand.DecimalPlaces = 1
        Me.HighBand.Location = New System.Drawing.Point(201, 74)
        Me.HighBand.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.HighBand.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.HighBand.Name = "HighBand"
        Me.HighBand.Size = New System.Drawing.Size(141, 22)
        Me.HighBand.TabIndex = 259
        Me.HighBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LowBand
        '
        Me.LowBand.DecimalPlaces = 1
        Me.LowBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LowBand.ForeColor = System.Drawing.Color.Blue
        Me.LowBand.Location = New System.Drawing.Point(201, 102)
        Me.LowBand.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.LowBand.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.LowBand.Name = "LowBand"
        Me.LowBand.Size = New System.Drawing.Size(141, 22)
        Me.LowBand.TabIndex = 261
        Me.LowBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(164, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 20)
        Me.Label3.TabIndex = 268
        Me.Label3.Text = "Relay Function :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRelay_Action
        '
        Me.cboRelay_Action.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelay_Action.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelay_Action.FormattingEnabled = True
        Me.cboRelay_Action.Items.AddRange(New Object() {"OFF", "HIGH ALARM        (PV > Setpoint = On)", "HIGH CONTROL   (PV > Setpoint = Off)", "LOW ALARM         (PV < Setpoint = On)", "LOW CONTROL    (PV < Setpoint = Off)", "BAND  INSIDE        (PV Inside Band =  On)", "BAND  OUTSIDE    (PV Outside Band = On)", "BATTERY                (Low = On)"})
        Me.cboRelay_Action.Location = New System.Drawing.Point(304, 14)
        Me.cboRelay_Action.Name = "cboRelay_Action"
        Me.cboRelay_Action.Size = New System.Drawing.Size(367, 23)
        Me.cboRelay_Action.TabIndex = 255
        '
        'DisplayOptions
        '
        Me.DisplayOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DisplayOptions.Controls.Add(Me.Panel2)
        Me.DisplayOptions.Controls.Add(Me.Panel11)
        Me.DisplayOptions.Controls.Add(Me.Panel10)
        Me.DisplayOptions.Location = New System.Drawing.Point(4, 25)
        Me.DisplayOptions.Name = "DisplayOptions"
        Me.DisplayOptions.Size = New System.Drawing.Size(942, 458)
        Me.DisplayOptions.TabIndex = 5
        Me.DisplayOptions.Text = "Basic Display Options"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightCyan
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.cboDisplayUpdate)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Location = New System.Drawing.Point(22, 215)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(890, 70)
        Me.Panel2.TabIndex = 440
        '
        'cboDisplayUpdate
        '
        Me.cboDisplayUpdate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDisplayUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDisplayUpdate.FormattingEnabled = True
        Me.cboDisplayUpdate.Items.AddRange(New Object() {"10 Seconds", "1 Second"})
        Me.cboDisplayUpdate.Location = New System.Drawing.Point(211, 14)
        Me.cboDisplayUpdate.Name = "cboDisplayUpdate"
        Me.cboDisplayUpdate.Size = New System.Drawing.Size(201, 23)
        Me.cboDisplayUpdate.TabIndex = 430
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(14, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(178, 25)
        Me.Label17.TabIndex = 429
        Me.Label17.Text = "Display Update Rate"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.LightCyan
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label39)
        Me.Panel11.Controls.Add(Me.BatteryAlert)
        Me.Panel11.Controls.Add(Me.TripAlert)
        Me.Panel11.Location = New System.Drawing.Point(22, 115)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(890, 70)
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
        Me.TripAlert.Size = New System.Drawing.Size(98, 22)
        Me.TripAlert.TabIndex = 398
        Me.TripAlert.Text = "Relay (On)"
        Me.TripAlert.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.LightCyan
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label7)
        Me.Panel10.Controls.Add(Me.Panel1)
        Me.Panel10.Location = New System.Drawing.Point(22, 15)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(890, 70)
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
        Me.Panel1.Size = New System.Drawing.Size(578, 33)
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
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.ComboBoxrelaymessage_off_A)
        Me.TabPage2.Controls.Add(Me.ComboBoxrelaymessage_on_A)
        Me.TabPage2.Controls.Add(Me.labelMessage11Off)
        Me.TabPage2.Controls.Add(Me.labelMessage11On)
        Me.TabPage2.Controls.Add(Me.lblRelayMessage)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.AlertMessageCheckBox)
        Me.TabPage2.Controls.Add(Me.AdvancedModeCheckBox)
        Me.TabPage2.Controls.Add(Me.TextBoxPV_units_message)
        Me.TabPage2.Controls.Add(Me.LabelDisplayMenu)
        Me.TabPage2.Controls.Add(Me.LabelNumber12)
        Me.TabPage2.Controls.Add(Me.ResetRangesButton)
        Me.TabPage2.Controls.Add(Me.TextBoxSignalError)
        Me.TabPage2.Controls.Add(Me.Panel12)
        Me.TabPage2.Controls.Add(Me.TextBoxMsgDisplay)
        Me.TabPage2.Controls.Add(Me.LabelNumber0)
        Me.TabPage2.Controls.Add(Me.LabelMsgBHeader)
        Me.TabPage2.Controls.Add(Me.LabelMessageHeader)
        Me.TabPage2.Controls.Add(Me.LabelMsgAHeader)
        Me.TabPage2.Controls.Add(Me.LabelNumberHeader)
        Me.TabPage2.Controls.Add(Me.LabelAlertHeader)
        Me.TabPage2.Controls.Add(Me.LabelRangeHeader)
        Me.TabPage2.Controls.Add(Me.TextBoxTimeDateNow)
        Me.TabPage2.Controls.Add(Me.TextBoxSensorError)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage0)
        Me.TabPage2.Controls.Add(Me.LabelNumber10)
        Me.TabPage2.Controls.Add(Me.LabelNumber2)
        Me.TabPage2.Controls.Add(Me.LabelNumber1)
        Me.TabPage2.Controls.Add(Me.LabelNumber11)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage1)
        Me.TabPage2.Controls.Add(Me.LabelNumber9)
        Me.TabPage2.Controls.Add(Me.LabelNumber3)
        Me.TabPage2.Controls.Add(Me.LabelNumber8)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage2)
        Me.TabPage2.Controls.Add(Me.LabelNumber4)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage3)
        Me.TabPage2.Controls.Add(Me.LabelNumber5)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage4)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage6)
        Me.TabPage2.Controls.Add(Me.LabelNumber6)
        Me.TabPage2.Controls.Add(Me.LabelNumber7)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(942, 458)
        Me.TabPage2.TabIndex = 7
        Me.TabPage2.Text = "Advanced Display Options"
        '
        'ComboBoxrelaymessage_off_A
        '
        Me.ComboBoxrelaymessage_off_A.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_off_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_off_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrelaymessage_off_A.FormattingEnabled = True
        Me.ComboBoxrelaymessage_off_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxrelaymessage_off_A.Location = New System.Drawing.Point(803, 370)
        Me.ComboBoxrelaymessage_off_A.Name = "ComboBoxrelaymessage_off_A"
        Me.ComboBoxrelaymessage_off_A.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxrelaymessage_off_A.TabIndex = 416
        '
        'ComboBoxrelaymessage_on_A
        '
        Me.ComboBoxrelaymessage_on_A.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_on_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_on_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrelaymessage_on_A.FormattingEnabled = True
        Me.ComboBoxrelaymessage_on_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", ""})
        Me.ComboBoxrelaymessage_on_A.Location = New System.Drawing.Point(701, 370)
        Me.ComboBoxrelaymessage_on_A.Name = "ComboBoxrelaymessage_on_A"
        Me.ComboBoxrelaymessage_on_A.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxrelaymessage_on_A.TabIndex = 415
        '
        'labelMessage11Off
        '
        Me.labelMessage11Off.BackColor = System.Drawing.Color.Transparent
        Me.labelMessage11Off.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMessage11Off.ForeColor = System.Drawing.Color.Black
        Me.labelMessage11Off.Location = New System.Drawing.Point(794, 351)
        Me.labelMessage11Off.Name = "labelMessage11Off"
        Me.labelMessage11Off.Size = New System.Drawing.Size(82, 20)
        Me.labelMessage11Off.TabIndex = 414
        Me.labelMessage11Off.Text = "Off Msg No :"
        '
        'labelMessage11On
        '
        Me.labelMessage11On.BackColor = System.Drawing.Color.Transparent
        Me.labelMessage11On.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMessage11On.ForeColor = System.Drawing.Color.Black
        Me.labelMessage11On.Location = New System.Drawing.Point(689, 351)
        Me.labelMessage11On.Name = "labelMessage11On"
    End Sub
End Class
