Partial Class DM650LP
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel11.Size = New System.Drawing.Size(890, 62)
        Me.Panel11.TabIndex = 439
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(14, 17)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(178, 25)
        Me.Label39.TabIndex = 428
        Me.Label39.Text = " Alert LED  Flash Option"
        '
        'TripAlert
        '
        Me.TripAlert.AutoSize = True
        Me.TripAlert.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TripAlert.Location = New System.Drawing.Point(245, 16)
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
        Me.Panel10.Location = New System.Drawing.Point(21, 92)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(885, 55)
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
        Me.BarGraph_mA.Size = New System.Drawing.Size(48, 22)
        Me.BarGraph_mA.TabIndex = 262
        Me.BarGraph_mA.TabStop = True
        Me.BarGraph_mA.Text = "mA"
        Me.BarGraph_mA.UseVisualStyleBackColor = True
        '
        'Sensor
        '
        Me.Sensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Sensor.Controls.Add(Me.Panel9)
        Me.Sensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sensor.Location = New System.Drawing.Point(4, 25)
        Me.Sensor.Name = "Sensor"
        Me.Sensor.Padding = New System.Windows.Forms.Padding(3)
        Me.Sensor.Size = New System.Drawing.Size(942, 458)
        Me.Sensor.TabIndex = 0
        Me.Sensor.Text = "Process Scaling"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel9.Controls.Add(Me.ButtonConDiagram)
        Me.Panel9.Controls.Add(Me.PanelFixedIcon)
        Me.Panel9.Controls.Add(Me.PanelNullDigits)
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
        Me.Panel9.Controls.Add(Me.Panel12)
        Me.Panel9.Controls.Add(Me.Label89)
        Me.Panel9.Controls.Add(Me.Label88)
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Controls.Add(Me.cboMaths1)
        Me.Panel9.Controls.Add(Me.PanelSegments)
        Me.Panel9.Controls.Add(Me.DataGridProfile)
        Me.Panel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(3, 6)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(929, 446)
        Me.Panel9.TabIndex = 326
        '
        'ButtonConDiagram
        '
        Me.ButtonConDiagram.BackColor = System.Drawing.Color.Gainsboro
        Me.ButtonConDiagram.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonConDiagram.Location = New System.Drawing.Point(497, 110)
        Me.ButtonConDiagram.Name = "ButtonConDiagram"
        Me.ButtonConDiagram.Size = New System.Drawing.Size(130, 24)
        Me.ButtonConDiagram.TabIndex = 402
        Me.ButtonConDiagram.Text = "Connection Diagram"
        Me.ButtonConDiagram.UseVisualStyleBackColor = False
        '
        'PanelFixedIcon
        '
        Me.PanelFixedIcon.Controls.Add(Me.Label36)
        Me.PanelFixedIcon.Controls.Add(Me.TemperatureIcon)
        Me.PanelFixedIcon.Location = New System.Drawing.Point(277, 187)
        Me.PanelFixedIcon.Name = "PanelFixedIcon"
        Me.PanelFixedIcon.Size = New System.Drawing.Size(358, 46)
        Me.PanelFixedIcon.TabIndex = 401
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(9, 18)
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
        Me.TemperatureIcon.Location = New System.Drawing.Point(220, 13)
        Me.TemperatureIcon.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TemperatureIcon.Name = "TemperatureIcon"
        Me.TemperatureIcon.Size = New System.Drawing.Size(126, 26)
        Me.TemperatureIcon.TabIndex = 400
        '
        'PanelNullDigits
        '
        Me.PanelNullDigits.Controls.Add(Me.ComboBoxNullDigits)
        Me.PanelNullDigits.Controls.Add(Me.Label1)
        Me.PanelNullDigits.Location = New System.Drawing.Point(8, 381)
        Me.PanelNullDigits.Name = "PanelNullDigits"
        Me.PanelNullDigits.Size = New System.Drawing.Size(627, 62)
        Me.PanelNullDigits.TabIndex = 398
        '
        'ComboBoxNullDigits
        '
        Me.ComboBoxNullDigits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxNullDigits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxNullDigits.FormattingEnabled = True
        Me.ComboBoxNullDigits.Items.AddRange(New Object() {"Not Set", "Digit 4 XXX000", "Digit 5 XXXX00", "Digit 6 XXXXX0"})
        Me.ComboBoxNullDigits.Location = New System.Drawing.Point(489, 22)
        Me.ComboBoxNullDigits.Name = "ComboBoxNullDigits"
        Me.ComboBoxNullDigits.Size = New System.Drawing.Size(127, 26)
        Me.ComboBoxNullDigits.TabIndex = 431
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(579, 16)
        Me.Label1.TabIndex = 396
        Me.Label1.Text = "Digit 4 - 6  Null option used to eliminate digit roll by setting  digit to always" & _
            " read ""0"":"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SetX_Y
        '
        Me.SetX_Y.AutoSize = True
        Me.SetX_Y.Location = New System.Drawing.Point(324, 301)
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
        Me.Label8.Location = New System.Drawing.Point(20, 302)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(280, 16)
        Me.Label8.TabIndex = 393
        Me.Label8.Text = "4. Option:- Select multipoint linearisation (X - Y)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(393, 253)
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
        Me.PV_Units.Location = New System.Drawing.Point(147, 203)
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
        Me.ProfileOutHi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutHi.ForeColor = System.Drawing.Color.Black
        Me.ProfileOutHi.Location = New System.Drawing.Point(497, 251)
        Me.ProfileOutHi.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.ProfileOutHi.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.ProfileOutHi.Name = "ProfileOutHi"
        Me.ProfileOutHi.Size = New System.Drawing.Size(126, 21)
        Me.ProfileOutHi.TabIndex = 344
        Me.ProfileOutHi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileOutHi.Value = New Decimal(New Integer() {900000, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(21, 205)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 16)
        Me.Label14.TabIndex = 391
        Me.Label14.Text = "2. Set PV Units"
        '
        'ProfileOutLo
        '
        Me.ProfileOutLo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutLo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutLo.ForeColor = System.Drawing.Color.Black
        Me.ProfileOutLo.Location = New System.Drawing.Point(246, 251)
        Me.ProfileOutLo.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.ProfileOutLo.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.ProfileOutLo.Name = "ProfileOutLo"
        Me.ProfileOutLo.Size = New System.Drawing.Size(131, 21)
        Me.ProfileOutLo.TabIndex = 343
        Me.ProfileOutLo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileOutLo.Value = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(21, 253)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(227, 16)
        Me.Label12.TabIndex = 342
        Me.Label12.Text = "3. Enter Display Range @ Low (4mA)"
        '
        'DisplayRange
        '
        Me.DisplayRange.AutoSize = True
        Me.DisplayRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayRange.ForeColor = System.Drawing.Color.Blue
        Me.DisplayRange.Location = New System.Drawing.Point(389, 159)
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
        Me.Label25.Location = New System.Drawing.Point(20, 159)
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
        Me.cboDecimalPlaces.Location = New System.Drawing.Point(246, 154)
        Me.cboDecimalPlaces.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboDecimalPlaces.Name = "cboDecimalPlaces"
        Me.cboDecimalPlaces.Size = New System.Drawing.Size(131, 26)
        Me.cboDecimalPlaces.TabIndex = 386
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel12.Controls.Add(Me.Label93)
        Me.Panel12.Controls.Add(Me.Preset_mA_value)
        Me.Panel12.Controls.Add(Me.PresetInput)
        Me.Panel12.Location = New System.Drawing.Point(17, 36)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(618, 32)
        Me.Panel12.TabIndex = 385
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(388, 7)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(98, 16)
        Me.Label93.TabIndex = 330
        Me.Label93.Text = "Set Point (mA) :"
        '
        'Preset_mA_value
        '
        Me.Preset_mA_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Preset_mA_value.DecimalPlaces = 3
        Me.Preset_mA_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preset_mA_value.ForeColor = System.Drawing.Color.Blue
        Me.Preset_mA_value.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Preset_mA_value.Location = New System.Drawing.Point(506, 5)
        Me.Preset_mA_value.Maximum = New Decimal(New Integer() {250, 0, 0, 65536})
        Me.Preset_mA_value.Minimum = New Decimal(New Integer() {30, 0, 0, 65536})
        Me.Preset_mA_value.Name = "Preset_mA_value"
        Me.Preset_mA_value.Size = New System.Drawing.Size(101, 21)
        Me.Preset_mA_value.TabIndex = 265
        Me.Preset_mA_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Preset_mA_value.Value = New Decimal(New Integer() {38, 0, 0, 65536})
        '
        'PresetInput
        '
        Me.PresetInput.AutoSize = True
        Me.PresetInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetInput.ForeColor = System.Drawing.Color.Black
        Me.PresetInput.Location = New System.Drawing.Point(8, 6)
        Me.PresetInput.Name = "PresetInput"
        Me.PresetInput.Size = New System.Drawing.Size(219, 20)
        Me.PresetInput.TabIndex = 329
        Me.PresetInput.Text = "Preset Sensor Signal to Setpoint"
        Me.PresetInput.UseVisualStyleBackColor = True
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Location = New System.Drawing.Point(14, 17)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(127, 16)
        Me.Label89.TabIndex = 384
        Me.Label89.Text = "Preset mA Signal"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(14, 83)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(467, 16)
        Me.Label88.TabIndex = 383
        Me.Label88.Text = "Optional Maths Function to be Performed on the (4 to 20) mA Signal"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(14, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(477, 16)
        Me.Label5.TabIndex = 382
        Me.Label5.Text = "Configure Process Variable Range Important:- Follow Steps in Order"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboMaths1
        '
        Me.cboMaths1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMaths1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMaths1.FormattingEnabled = True
        Me.cboMaths1.Items.AddRange(New Object() {"Linear", "^(1/2) ", "^(1/3)", "^(3/2)", "^(5/2)", "^(2)", "^(3)"})
        Me.cboMaths1.Location = New System.Drawing.Point(497, 80)
        Me.cboMaths1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboMaths1.Name = "cboMaths1"
        Me.cboMaths1.Size = New System.Drawing.Size(130, 23)
        Me.cboMaths1.TabIndex = 381
        '
        'PanelSegments
        '
        Me.PanelSegments.Controls.Add(Me.segments)
        Me.PanelSegments.Controls.Add(Me.Label4)
        Me.PanelSegments.Location = New System.Drawing.Point(8, 338)
        Me.PanelSegments.Name = "PanelSegments"
        Me.PanelSegments.Size = New System.Drawing.Size(388, 37)
        Me.PanelSegments.TabIndex = 349
        '
        'segments
        '
        Me.segments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.segments.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.segments.Location = New System.Drawing.Point(317, 9)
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
        Me.Label4.Location = New System.Drawing.Point(12, 11)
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
        Me.DataGridProfile.Location = New System.Drawing.Point(641, 9)
        Me.DataGridProfile.Name = "DataGridProfile"
        Me.DataGridProfile.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridProfile.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridProfile.Size = New System.Drawing.Size(285, 434)
        Me.DataGridProfile.TabIndex = 338
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Sensor)
        Me.TabControl1.Controls.Add(Me.RelaySelect)
        Me.TabControl1.Controls.Add(Me.DisplayOptions)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(11, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(950, 487)
        Me.TabControl1.TabIndex = 194
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.MessageLoopLoss)
        Me.TabPage2.Controls.Add(Me.ComboBoxrelaymessage_off_A)
        Me.TabPage2.Controls.Add(Me.LabelDisplayMsgNumCurrentLoop)
        Me.TabPage2.Controls.Add(Me.AlertMessageCheckBox)
        Me.TabPage2.Controls.Add(Me.ComboBoxrelaymessage_on_A)
        Me.TabPage2.Controls.Add(Me.labelMessage11Off)
        Me.TabPage2.Controls.Add(Me.labelMessage11On)
        Me.TabPage2.Controls.Add(Me.lblRelayMessage)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.AdvancedModeCheckBox)
        Me.TabPage2.Controls.Add(Me.LabelDisplayMenu)
        Me.TabPage2.Controls.Add(Me.ResetRangesButton)
        Me.TabPage2.Controls.Add(Me.Panel14)
        Me.TabPage2.Controls.Add(Me.LabelMsgBHeader)
        Me.TabPage2.Controls.Add(Me.LabelMsgAHeader)
        Me.TabPage2.Controls.Add(Me.LabelAlertHeader)
        Me.TabPage2.Controls.Add(Me.LabelRangeHeader)
        Me.TabPage2.Controls.Add(Me.LabelNumber12)
        Me.TabPage2.Controls.Add(Me.TextBoxPV_units_message)
        Me.TabPage2.Controls.Add(Me.LabelNumber11)
        Me.TabPage2.Controls.Add(Me.TextBoxSignalError)
        Me.TabPage2.Controls.Add(Me.TextBoxMsgNotDisplayed)
        Me.TabPage2.Controls.Add(Me.LabelNumber0)
        Me.TabPage2.Controls.Add(Me.LabelMessageHeader)
        Me.TabPage2.Controls.Add(Me.LabelNumberHeader)
        Me.TabPage2.Controls.Add(Me.TextBoxDateTimeNow)
        Me.TabPage2.Controls.Add(Me.TextBoxSensorError)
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
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(942, 458)
        Me.TabPage2.TabIndex = 7
        Me.TabPage2.Text = "Advanced Display Options"
        '
        'MessageLoopLoss
        '
        Me.MessageLoopLoss.BackColor = System.Drawing.SystemColors.Menu
        Me.MessageLoopLoss.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MessageLoopLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLoopLoss.FormattingEnabled = True
        Me.MessageLoopLoss.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.MessageLoopLoss.Location = New System.Drawing.Point(866, 428)
        Me.MessageLoopLoss.Name = "MessageLoopLoss"
        Me.MessageLoopLoss.Size = New System.Drawing.Size(52, 24)
        Me.MessageLoopLoss.TabIndex = 429
        '
        'ComboBoxrelaymessage_off_A
        '
        Me.ComboBoxrelaymessage_off_A.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_off_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_off_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrelaymessage_off_A.FormattingEnabled = True
        Me.ComboBoxrelaymessage_off_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxrelaymessage_off_A.Location = New System.Drawing.Point(784, 367)
        Me.ComboBoxrelaymessage_off_A.Name = "ComboBoxrelaymessage_off_A"
        Me.ComboBoxrelaymessage_off_A.Size = New System.Drawing.Size(94, 24)
        Me.ComboBoxrelaymessage_off_A.TabIndex = 544
        '
        'LabelDisplayMsgNumCurrentLoop
        '
        Me.LabelDisplayMsgNumCurrentLoop.BackColor = System.Drawing.Color.Transparent
        Me.LabelDisplayMsgNumCurrentLoop.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDisplayMsgNumCurrentLoop.Location = New System.Drawing.Point(520, 430)
        Me.LabelDisplayMsgNumCurrentLoop.Name = "LabelDisplayMsgNumCurrentLoop"
        Me.LabelDisplayMsgNumCurrentLoop.Size = New System.Drawing.Size(340, 28)
        Me.LabelDisplayMsgNumCurrentLoop.TabIndex = 428
        Me.LabelDisplayMsgNumCurrentLoop.Text = "Display Message Number  on Loop current Loss:"
        '
        'AlertMessageCheckBox
        '
        Me.AlertMessageCheckBox.AutoSize = True
        Me.AlertMessageCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.AlertMessageCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlertMessageCheckBox.Location = New System.Drawing.Point(522, 402)
        Me.AlertMessageCheckBox.Name = "AlertMessageCheckBox"
        Me.AlertMessageCheckBox.Size = New System.Drawing.Size(339, 22)
        Me.AlertMessageCheckBox.TabIndex = 452
        Me.AlertMessageCheckBox.Text = "Msg B displays Alert Status when in Alert Status"
        Me.AlertMessageCheckBox.UseVisualStyleBackColor = False
        '
        'ComboBoxrelaymessage_on_A
        '
        Me.ComboBoxrelaymessage_on_A.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_on_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_on_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrelaymessage_on_A.FormattingEnabled = True
        Me.ComboBoxrelaymessage_on_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", ""})
        Me.ComboBoxrelaymessage_on_A.Location = New System.Drawing.Point(670, 367)
        Me.ComboBoxrelaymessage_on_A.Name = "ComboBoxrelaymessage_on_A"
        Me.ComboBoxrelaymessage_on_A.Size = New System.Drawing.Size(94, 24)
        Me.ComboBoxrelaymessage_on_A.TabIndex = 543
        '
        'labelMessage11Off
        '
        Me.labelMessage11Off.BackColor = System.Drawing.Color.Transparent
        Me.labelMessage11Off.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMessage11Off.ForeColor = System.Drawing.Color.Black
        Me.labelMessage11Off.Location = New System.Drawing.Point(784, 347)
        Me.labelMessage11Off.Name = "labelMessage11Off"
        Me.labelMessage11Off.Size = New System.Drawing.Size(94, 20)
        Me.labelMessage11Off.TabIndex = 542
        Me.labelMessage11Off.Text = "Off Msg No:"
        Me.labelMessage11Off.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelMessage11On
        '
        Me.labelMessage11On.BackColor = System.Drawing.Color.Transparent
        Me.labelMessage11On.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMessage11On.ForeColor = System.Drawing.Color.Black
        Me.labelMessage11On.Location = New System.Drawing.Point(670, 347)
        Me.labelMessage11On.Name = "labelMessage11On"
        Me.labelMessage11On.Size = New System.Drawing.Size(94, 20)
        Me.labelMessage11On.TabIndex = 541
        Me.labelMessage11On.Text = "On Msg No:"
        Me.labelMessage11On.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRelayMessage
        '
        Me.lblRelayMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblRelayMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRelayMessage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblRelayMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelayMessage.Location = New System.Drawing.Point(523, 345)
        Me.lblRelayMessage.Name = "lblRelayMessage"
        Me.lblRelayMessage.Size = New System.Drawing.Size(401, 51)
        Me.lblRelayMessage.TabIndex = 545
        Me.lblRelayMessage.Text = "Relay Message"
        Me.lblRelayMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(535, 7)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(366, 16)
        Me.Label20.TabIndex = 539
        Me.Label20.Text = "Advanced display options are not advised below -5 °C (23°F)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label3.Location = New System.Drawing.Point(421, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 18)
        Me.Label3.TabIndex = 540
        Me.Label3.Text = "Please Note :-"
        '
        'AdvancedModeCheckBox
        '
        Me.AdvancedModeCheckBox.AutoSize = True
        Me.AdvancedModeCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.AdvancedModeCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AdvancedModeCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvancedModeCheckBox.Location = New System.Drawing.Point(6, 6)
        Me.AdvancedModeCheckBox.Name = "AdvancedModeCheckBox"
        Me.AdvancedModeCheckBox.Size = New System.Drawing.Size(308, 24)
        Me.AdvancedModeCheckBox.TabIndex = 502
        Me.AdvancedModeCheckBox.Text = "Enable Advanced Messaging Mode"
        Me.AdvancedModeCheckBox.UseVisualStyleBackColor = False
        '
        'LabelDisplayMenu
        '
        Me.LabelDisplayMenu.BackColor = System.Drawing.Color.Transparent
        Me.LabelDisplayMenu.Enabled = False
        Me.LabelDisplayMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDisplayMenu.Location = New System.Drawing.Point(18, 42)
        Me.LabelDisplayMenu.Name = "LabelDisplayMenu"
        Me.LabelDisplayMenu.Size = New System.Drawing.Size(450, 20)
        Me.LabelDisplayMenu.TabIndex = 501
        Me.LabelDisplayMenu.Text = "Display Menu (MsgA MsgB Displayed Alternatively)"
        '
        'ResetRangesButton
        '
        Me.ResetRangesButton.BackColor = System.Drawing.Color.Transparent
        Me.ResetRangesButton.Location = New System.Drawing.Point(406, 408)
        Me.ResetRangesButton.Name = "ResetRangesButton"
        Me.ResetRangesButton.Size = New System.Drawing.Size(62, 23)
        Me.ResetRangesButton.TabIndex = 500
        Me.ResetRangesButton.Text = "Reset"
        Me.ResetRangesButton.UseVisualStyleBackColor = False
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Transparent
        Me.Panel14.Controls.Add(Me.RangedTablePanel)
        Me.Panel14.Location = New System.Drawing.Point(21, 89)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(453, 313)
        Me.Panel14.TabIndex = 499
        '
        'RangedTablePanel
        '
        Me.RangedTablePanel.BackColor = System.Drawing.Color.Transparent
        Me.RangedTablePanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.RangedTablePanel.ColumnCount = 6
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.37801!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.175793!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.48099!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.9685!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.55723!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.43948!))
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
        Me.RangedTablePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RangedTablePanel.Location = New System.Drawing.Point(0, 0)
        Me.RangedTablePanel.Name = "RangedTablePanel"
        Me.RangedTablePanel.RowCount = 8
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.82051!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.17949!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.RangedTablePanel.Size = New System.Drawing.Size(453, 313)
        Me.RangedTablePanel.TabIndex = 0
        '
        'ComboBoxMsgA0
        '
        Me.ComboBoxMsgA0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA0.FormattingEnabled = True
        Me.ComboBoxMsgA0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA0.Location = New System.Drawing.Point(318, 8)
        Me.ComboBoxMsgA0.Name = "ComboBoxMsgA0"
        Me.ComboBoxMsgA0.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA0.TabIndex = 299
        '
        'LabelCopyRange5
        '
        Me.LabelCopyRange5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange5.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange5.ForeColor = System.Drawing.Color.Gray
        Me.LabelCopyRange5.Location = New System.Drawing.Point(132, 203)
        Me.LabelCopyRange5.Name = "LabelCopyRange5"
        Me.LabelCopyRange5.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange5.TabIndex = 329
        Me.LabelCopyRange5.Text = "0.000"
        Me.LabelCopyRange5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange4
        '
        Me.LabelCopyRange4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange4.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange4.ForeColor = System.Drawing.Color.Gray
        Me.LabelCopyRange4.Location = New System.Drawing.Point(132, 164)
        Me.LabelCopyRange4.Name = "LabelCopyRange4"
        Me.LabelCopyRange4.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange4.TabIndex = 328
        Me.LabelCopyRange4.Text = "0.000"
        Me.LabelCopyRange4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange3
        '
        Me.LabelCopyRange3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange3.BackColor = System.Drawing.Color.Gainsboro
    End Sub
End Class
