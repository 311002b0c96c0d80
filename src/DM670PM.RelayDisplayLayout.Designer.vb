Partial Class DM670PM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM670PM))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.min_unit_pressure.Size = New System.Drawing.Size(126, 22)
        Me.min_unit_pressure.TabIndex = 381
        Me.min_unit_pressure.Text = "  "
        Me.min_unit_pressure.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.min_unit_pressure.WordWrap = False
        Me.cboDecimalPlaces.AutoCompleteCustomSource.AddRange(New String() {"Temperature (00000.0)", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.cboDecimalPlaces.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDecimalPlaces.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDecimalPlaces.FormattingEnabled = True
        Me.cboDecimalPlaces.Items.AddRange(New Object() {"000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.cboDecimalPlaces.Location = New System.Drawing.Point(177, 311)
        Me.cboDecimalPlaces.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboDecimalPlaces.Name = "cboDecimalPlaces"
        Me.cboDecimalPlaces.Size = New System.Drawing.Size(143, 26)
        Me.cboDecimalPlaces.TabIndex = 386
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(19, 314)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(144, 16)
        Me.Label25.TabIndex = 387
        Me.Label25.Text = "Set Decimal Place :"
        Me.DisplayRange.AutoSize = True
        Me.DisplayRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayRange.ForeColor = System.Drawing.Color.Blue
        Me.DisplayRange.Location = New System.Drawing.Point(354, 316)
        Me.DisplayRange.Name = "DisplayRange"
        Me.DisplayRange.Size = New System.Drawing.Size(238, 16)
        Me.DisplayRange.TabIndex = 388
        Me.DisplayRange.Text = "Display Full Range (-999999 to 999999)"
        Me.PanelXY.Controls.Add(Me.Label4)
        Me.PanelXY.Controls.Add(Me.PanelSegments)
        Me.PanelXY.Controls.Add(Me.SetX_Y)
        Me.PanelXY.Location = New System.Drawing.Point(8, 262)
        Me.PanelXY.Name = "PanelXY"
        Me.PanelXY.Size = New System.Drawing.Size(615, 37)
        Me.PanelXY.TabIndex = 422
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(11, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(205, 16)
        Me.Label4.TabIndex = 395
        Me.Label4.Text = "Select Optional (x-y) Profile :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.PanelSegments.Controls.Add(Me.Label86)
        Me.PanelSegments.Controls.Add(Me.segments)
        Me.PanelSegments.Location = New System.Drawing.Point(351, 3)
        Me.PanelSegments.Name = "PanelSegments"
        Me.PanelSegments.Size = New System.Drawing.Size(250, 30)
        Me.PanelSegments.TabIndex = 349
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.Location = New System.Drawing.Point(19, 7)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(132, 16)
        Me.Label86.TabIndex = 396
        Me.Label86.Text = "Set Number of Point :"
        Me.segments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.segments.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.segments.ForeColor = System.Drawing.Color.Black
        Me.segments.Location = New System.Drawing.Point(161, 3)
        Me.segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.segments.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.segments.Name = "segments"
        Me.segments.Size = New System.Drawing.Size(52, 25)
        Me.segments.TabIndex = 315
        Me.segments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.segments.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.SetX_Y.AutoSize = True
        Me.SetX_Y.ForeColor = System.Drawing.Color.Black
        Me.SetX_Y.Location = New System.Drawing.Point(222, 10)
        Me.SetX_Y.Name = "SetX_Y"
        Me.SetX_Y.Size = New System.Drawing.Size(59, 19)
        Me.SetX_Y.TabIndex = 394
        Me.SetX_Y.Text = "(X - Y)"
        Me.SetX_Y.UseVisualStyleBackColor = True
        Me.PanelNullDigits.Controls.Add(Me.ComboBoxNullDigits)
        Me.PanelNullDigits.Controls.Add(Me.Label1)
        Me.PanelNullDigits.Location = New System.Drawing.Point(13, 360)
        Me.PanelNullDigits.Name = "PanelNullDigits"
        Me.PanelNullDigits.Size = New System.Drawing.Size(610, 71)
        Me.PanelNullDigits.TabIndex = 398
        Me.ComboBoxNullDigits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxNullDigits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxNullDigits.FormattingEnabled = True
        Me.ComboBoxNullDigits.Items.AddRange(New Object() {"Not Set", "Digit 4 XXX000", "Digit 5 XXXX00", "Digit 6 XXXXX0"})
        Me.ComboBoxNullDigits.Location = New System.Drawing.Point(167, 33)
        Me.ComboBoxNullDigits.Name = "ComboBoxNullDigits"
        Me.ComboBoxNullDigits.Size = New System.Drawing.Size(143, 26)
        Me.ComboBoxNullDigits.TabIndex = 429
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(587, 16)
        Me.Label1.TabIndex = 395
        Me.Label1.Text = "Digit 4 - 6  Null option used to eliminate digit roll by setting digits to always" & _
            " read ""0"" :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DataGridProfile.AllowUserToAddRows = False
        Me.DataGridProfile.AllowUserToDeleteRows = False
        Me.DataGridProfile.AllowUserToResizeColumns = False
        Me.DataGridProfile.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Format = "N3"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridProfile.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridProfile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridProfile.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridProfile.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridProfile.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGridProfile.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.Format = "N3"
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DataGridProfile.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridProfile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridProfile.Location = New System.Drawing.Point(639, -6)
        Me.DataGridProfile.Name = "DataGridProfile"
        Me.DataGridProfile.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.Format = "N3"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridProfile.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridProfile.Size = New System.Drawing.Size(294, 438)
        Me.DataGridProfile.TabIndex = 338
        Me.Relay.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Relay.Controls.Add(Me.ResetLatchedRelays)
        Me.Relay.Controls.Add(Me.PictureBoxRlyKeyDiaLatched)
        Me.Relay.Controls.Add(Me.LabelRly2Dia)
        Me.Relay.Controls.Add(Me.LabelRly1Dia)
        Me.Relay.Controls.Add(Me.PictureBoxRly2Dia)
        Me.Relay.Controls.Add(Me.PictureBoxRly1Dia)
        Me.Relay.Controls.Add(Me.LabelRlyKeyDia)
        Me.Relay.Controls.Add(Me.PictureBoxRlyKeyDia)
        Me.Relay.Controls.Add(Me.Label24)
        Me.Relay.Controls.Add(Me.Label61)
        Me.Relay.Controls.Add(Me.PanelBrelay)
        Me.Relay.Controls.Add(Me.cboRelayB_Action)
        Me.Relay.Controls.Add(Me.PanelArelay)
        Me.Relay.Controls.Add(Me.cboRelayA_Action)
        Me.Relay.Location = New System.Drawing.Point(4, 25)
        Me.Relay.Name = "Relay"
        Me.Relay.Size = New System.Drawing.Size(942, 460)
        Me.Relay.TabIndex = 4
        Me.Relay.Text = "Relay Options"
        Me.ResetLatchedRelays.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ResetLatchedRelays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ResetLatchedRelays.Location = New System.Drawing.Point(767, 223)
        Me.ResetLatchedRelays.Name = "ResetLatchedRelays"
        Me.ResetLatchedRelays.Size = New System.Drawing.Size(126, 25)
        Me.ResetLatchedRelays.TabIndex = 404
        Me.ResetLatchedRelays.Text = "Reset Relays"
        Me.ResetLatchedRelays.UseVisualStyleBackColor = False
        Me.PictureBoxRlyKeyDiaLatched.Image = My.Resources.Resources.rly_dia_lat_key
        Me.PictureBoxRlyKeyDiaLatched.Location = New System.Drawing.Point(420, 392)
        Me.PictureBoxRlyKeyDiaLatched.Name = "PictureBoxRlyKeyDiaLatched"
        Me.PictureBoxRlyKeyDiaLatched.Size = New System.Drawing.Size(112, 60)
        Me.PictureBoxRlyKeyDiaLatched.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRlyKeyDiaLatched.TabIndex = 403
        Me.PictureBoxRlyKeyDiaLatched.TabStop = False
        Me.LabelRly2Dia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRly2Dia.Location = New System.Drawing.Point(525, 228)
        Me.LabelRly2Dia.Name = "LabelRly2Dia"
        Me.LabelRly2Dia.Size = New System.Drawing.Size(235, 28)
        Me.LabelRly2Dia.TabIndex = 402
        Me.LabelRly2Dia.Text = "Relay 2 Function Diagram:"
        Me.LabelRly2Dia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelRly1Dia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRly1Dia.Location = New System.Drawing.Point(53, 228)
        Me.LabelRly1Dia.Name = "LabelRly1Dia"
        Me.LabelRly1Dia.Size = New System.Drawing.Size(261, 28)
        Me.LabelRly1Dia.TabIndex = 401
        Me.LabelRly1Dia.Text = "Relay 1 Function Diagram:"
        Me.LabelRly1Dia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PictureBoxRly2Dia.Image = CType(resources.GetObject("PictureBoxRly2Dia.Image"), System.Drawing.Image)
        Me.PictureBoxRly2Dia.Location = New System.Drawing.Point(539, 259)
        Me.PictureBoxRly2Dia.Name = "PictureBoxRly2Dia"
        Me.PictureBoxRly2Dia.Size = New System.Drawing.Size(335, 193)
        Me.PictureBoxRly2Dia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRly2Dia.TabIndex = 400
        Me.PictureBoxRly2Dia.TabStop = False
        Me.PictureBoxRly1Dia.Image = CType(resources.GetObject("PictureBoxRly1Dia.Image"), System.Drawing.Image)
        Me.PictureBoxRly1Dia.Location = New System.Drawing.Point(71, 259)
        Me.PictureBoxRly1Dia.Name = "PictureBoxRly1Dia"
        Me.PictureBoxRly1Dia.Size = New System.Drawing.Size(335, 193)
        Me.PictureBoxRly1Dia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRly1Dia.TabIndex = 399
        Me.PictureBoxRly1Dia.TabStop = False
        Me.LabelRlyKeyDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRlyKeyDia.Location = New System.Drawing.Point(442, 230)
        Me.LabelRlyKeyDia.Name = "LabelRlyKeyDia"
        Me.LabelRlyKeyDia.Size = New System.Drawing.Size(66, 26)
        Me.LabelRlyKeyDia.TabIndex = 398
        Me.LabelRlyKeyDia.Text = "Key:"
        Me.LabelRlyKeyDia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PictureBoxRlyKeyDia.Image = CType(resources.GetObject("PictureBoxRlyKeyDia.Image"), System.Drawing.Image)
        Me.PictureBoxRlyKeyDia.Location = New System.Drawing.Point(420, 259)
        Me.PictureBoxRlyKeyDia.Name = "PictureBoxRlyKeyDia"
        Me.PictureBoxRlyKeyDia.Size = New System.Drawing.Size(112, 130)
        Me.PictureBoxRlyKeyDia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRlyKeyDia.TabIndex = 397
        Me.PictureBoxRlyKeyDia.TabStop = False
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(501, 14)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(392, 20)
        Me.Label24.TabIndex = 396
        Me.Label24.Text = "Relay 2 Pressure / Force Function :"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label61.Location = New System.Drawing.Point(35, 14)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(386, 20)
        Me.Label61.TabIndex = 395
        Me.Label61.Text = "Relay 1 Pressure / Force Function :"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PanelBrelay.BackColor = System.Drawing.Color.Transparent
        Me.PanelBrelay.Controls.Add(Me.RelayB_title)
        Me.PanelBrelay.Controls.Add(Me.Label89)
        Me.PanelBrelay.Controls.Add(Me.lblSetpointB)
        Me.PanelBrelay.Controls.Add(Me.lblOut2ProcessUnits)
        Me.PanelBrelay.Controls.Add(Me.lblHighBandB)
        Me.PanelBrelay.Controls.Add(Me.lblDeadBandB)
        Me.PanelBrelay.Controls.Add(Me.SetPoint_B)
        Me.PanelBrelay.Controls.Add(Me.LowBandB)
        Me.PanelBrelay.Controls.Add(Me.HighBandB)
        Me.PanelBrelay.Controls.Add(Me.DeadBandB)
        Me.PanelBrelay.Location = New System.Drawing.Point(526, 66)
        Me.PanelBrelay.Name = "PanelBrelay"
        Me.PanelBrelay.Size = New System.Drawing.Size(367, 151)
        Me.PanelBrelay.TabIndex = 270
        Me.RelayB_title.BackColor = System.Drawing.Color.AliceBlue
        Me.RelayB_title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RelayB_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.RelayB_title.ForeColor = System.Drawing.Color.Blue
        Me.RelayB_title.Location = New System.Drawing.Point(126, 9)
        Me.RelayB_title.MaxLength = 10
        Me.RelayB_title.Name = "RelayB_title"
        Me.RelayB_title.Size = New System.Drawing.Size(226, 20)
        Me.RelayB_title.TabIndex = 394
        Me.RelayB_title.Text = "RELAY 2 "
        Me.RelayB_title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(3, 7)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(117, 20)
        Me.Label89.TabIndex = 267
        Me.Label89.Text = "Relay 2 Title :"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSetpointB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetpointB.Location = New System.Drawing.Point(55, 66)
        Me.lblSetpointB.Name = "lblSetpointB"
        Me.lblSetpointB.Size = New System.Drawing.Size(104, 20)
        Me.lblSetpointB.TabIndex = 253
        Me.lblSetpointB.Text = "Set Point :"
        Me.lblSetpointB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOut2ProcessUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblOut2ProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut2ProcessUnits.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblOut2ProcessUnits.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOut2ProcessUnits.Location = New System.Drawing.Point(126, 37)
        Me.lblOut2ProcessUnits.Name = "lblOut2ProcessUnits"
        Me.lblOut2ProcessUnits.Size = New System.Drawing.Size(226, 16)
        Me.lblOut2ProcessUnits.TabIndex = 254
        Me.lblOut2ProcessUnits.Text = "Enter in Display Pressure Units"
        Me.lblOut2ProcessUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHighBandB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighBandB.Location = New System.Drawing.Point(58, 92)
        Me.lblHighBandB.Name = "lblHighBandB"
        Me.lblHighBandB.Size = New System.Drawing.Size(101, 20)
        Me.lblHighBandB.TabIndex = 256
        Me.lblHighBandB.Text = "High Band :"
        Me.lblHighBandB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDeadBandB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeadBandB.Location = New System.Drawing.Point(65, 118)
        Me.lblDeadBandB.Name = "lblDeadBandB"
        Me.lblDeadBandB.Size = New System.Drawing.Size(94, 20)
        Me.lblDeadBandB.TabIndex = 257
        Me.lblDeadBandB.Text = "Dead Band :"
        Me.lblDeadBandB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SetPoint_B.DecimalPlaces = 3
        Me.SetPoint_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPoint_B.ForeColor = System.Drawing.Color.Blue
        Me.SetPoint_B.Location = New System.Drawing.Point(165, 64)
        Me.SetPoint_B.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.SetPoint_B.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.SetPoint_B.Name = "SetPoint_B"
        Me.SetPoint_B.Size = New System.Drawing.Size(154, 24)
        Me.SetPoint_B.TabIndex = 258
        Me.SetPoint_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LowBandB.DecimalPlaces = 3
        Me.LowBandB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LowBandB.ForeColor = System.Drawing.Color.Blue
        Me.LowBandB.Location = New System.Drawing.Point(165, 90)
        Me.LowBandB.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.LowBandB.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.LowBandB.Name = "LowBandB"
        Me.LowBandB.Size = New System.Drawing.Size(154, 24)
        Me.LowBandB.TabIndex = 261
        Me.LowBandB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighBandB.DecimalPlaces = 3
        Me.HighBandB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.HighBandB.ForeColor = System.Drawing.Color.Blue
        Me.HighBandB.Location = New System.Drawing.Point(165, 64)
        Me.HighBandB.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.HighBandB.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.HighBandB.Name = "HighBandB"
        Me.HighBandB.Size = New System.Drawing.Size(154, 24)
        Me.HighBandB.TabIndex = 259
        Me.HighBandB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DeadBandB.DecimalPlaces = 3
        Me.DeadBandB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeadBandB.ForeColor = System.Drawing.Color.Blue
        Me.DeadBandB.Location = New System.Drawing.Point(165, 116)
        Me.DeadBandB.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.DeadBandB.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.DeadBandB.Name = "DeadBandB"
        Me.DeadBandB.Size = New System.Drawing.Size(154, 24)
        Me.DeadBandB.TabIndex = 260
        Me.DeadBandB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cboRelayB_Action.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelayB_Action.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelayB_Action.FormattingEnabled = True
        Me.cboRelayB_Action.Items.AddRange(New Object() {"OFF (NO ACTION)", "HIGH ALARM        (P > Setpoint = On)", "HIGH CONTROL   (P > Setpoint = Off)", "LOW ALARM         (P < Setpoint = On)", "LOW CONTROL    (P < Setpoint = Off)", "BAND  INSIDE       (P Inside Band =  On)", "BAND  OUTSIDE   (P Outside Band = On)", "LATCHED HIGH ALARM        (P > Setpoint = On)", "LATCHED HIGH CONTROL   (P > Setpoint = Off)", "LATCHED LOW ALARM         (P < Setpoint = On)", "LATCHED LOW CONTROL    (P < Setpoint = Off)", "LATCHED BAND  INSIDE       (P Inside Band =  On)", "LATCHED BAND  OUTSIDE   (P Outside Band = On)", "BATTERY (Low = On)"})
        Me.cboRelayB_Action.Location = New System.Drawing.Point(526, 37)
        Me.cboRelayB_Action.Name = "cboRelayB_Action"
        Me.cboRelayB_Action.Size = New System.Drawing.Size(367, 23)
        Me.cboRelayB_Action.TabIndex = 269
        Me.PanelArelay.BackColor = System.Drawing.Color.Transparent
        Me.PanelArelay.Controls.Add(Me.RelayA_title)
        Me.PanelArelay.Controls.Add(Me.Label90)
        Me.PanelArelay.Controls.Add(Me.lblSetpointA)
        Me.PanelArelay.Controls.Add(Me.lblOut1ProcessUnits)
        Me.PanelArelay.Controls.Add(Me.lblHighBandA)
        Me.PanelArelay.Controls.Add(Me.lblDeadBandA)
        Me.PanelArelay.Controls.Add(Me.SetPoint_A)
        Me.PanelArelay.Controls.Add(Me.LowBandA)
        Me.PanelArelay.Controls.Add(Me.HighBandA)
        Me.PanelArelay.Controls.Add(Me.DeadBandA)
        Me.PanelArelay.Location = New System.Drawing.Point(54, 66)
        Me.PanelArelay.Name = "PanelArelay"
        Me.PanelArelay.Size = New System.Drawing.Size(367, 151)
        Me.PanelArelay.TabIndex = 267
        Me.RelayA_title.BackColor = System.Drawing.Color.AliceBlue
        Me.RelayA_title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RelayA_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.RelayA_title.ForeColor = System.Drawing.Color.Blue
        Me.RelayA_title.Location = New System.Drawing.Point(126, 9)
        Me.RelayA_title.MaxLength = 10
        Me.RelayA_title.Name = "RelayA_title"
        Me.RelayA_title.Size = New System.Drawing.Size(226, 20)
        Me.RelayA_title.TabIndex = 394
        Me.RelayA_title.Text = "RELAY 1"
        Me.RelayA_title.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label90.Location = New System.Drawing.Point(3, 9)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(117, 20)
        Me.Label90.TabIndex = 267
        Me.Label90.Text = "Relay 1 Title :"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSetpointA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetpointA.Location = New System.Drawing.Point(58, 66)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(104, 20)
        Me.lblSetpointA.TabIndex = 253
        Me.lblSetpointA.Text = "Set Point :"
        Me.lblSetpointA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOut1ProcessUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblOut1ProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1ProcessUnits.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblOut1ProcessUnits.Location = New System.Drawing.Point(126, 37)
        Me.lblOut1ProcessUnits.Name = "lblOut1ProcessUnits"
        Me.lblOut1ProcessUnits.Size = New System.Drawing.Size(226, 16)
        Me.lblOut1ProcessUnits.TabIndex = 254
        Me.lblOut1ProcessUnits.Text = "Enter in Display Pressure Units"
        Me.lblOut1ProcessUnits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHighBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighBandA.Location = New System.Drawing.Point(59, 92)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(103, 20)
        Me.lblHighBandA.TabIndex = 256
        Me.lblHighBandA.Text = "High Band :"
        Me.lblHighBandA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDeadBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeadBandA.Location = New System.Drawing.Point(57, 118)
        Me.lblDeadBandA.Name = "lblDeadBandA"
        Me.lblDeadBandA.Size = New System.Drawing.Size(105, 20)
        Me.lblDeadBandA.TabIndex = 257
        Me.lblDeadBandA.Text = "Dead Band :"
        Me.lblDeadBandA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SetPoint_A.DecimalPlaces = 3
        Me.SetPoint_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPoint_A.ForeColor = System.Drawing.Color.Blue
        Me.SetPoint_A.Location = New System.Drawing.Point(168, 64)
        Me.SetPoint_A.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.SetPoint_A.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.SetPoint_A.Name = "SetPoint_A"
        Me.SetPoint_A.Size = New System.Drawing.Size(154, 24)
        Me.SetPoint_A.TabIndex = 258
        Me.SetPoint_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LowBandA.DecimalPlaces = 3
        Me.LowBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LowBandA.ForeColor = System.Drawing.Color.Blue
        Me.LowBandA.Location = New System.Drawing.Point(168, 90)
        Me.LowBandA.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.LowBandA.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.LowBandA.Name = "LowBandA"
        Me.LowBandA.Size = New System.Drawing.Size(154, 24)
        Me.LowBandA.TabIndex = 261
        Me.LowBandA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighBandA.DecimalPlaces = 3
        Me.HighBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.HighBandA.ForeColor = System.Drawing.Color.Blue
        Me.HighBandA.Location = New System.Drawing.Point(168, 64)
        Me.HighBandA.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.HighBandA.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.HighBandA.Name = "HighBandA"
        Me.HighBandA.Size = New System.Drawing.Size(154, 24)
        Me.HighBandA.TabIndex = 259
        Me.HighBandA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DeadBandA.DecimalPlaces = 3
        Me.DeadBandA.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeadBandA.ForeColor = System.Drawing.Color.Blue
        Me.DeadBandA.Location = New System.Drawing.Point(168, 116)
        Me.DeadBandA.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.DeadBandA.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.DeadBandA.Name = "DeadBandA"
        Me.DeadBandA.Size = New System.Drawing.Size(154, 24)
        Me.DeadBandA.TabIndex = 260
        Me.DeadBandA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.cboRelayA_Action.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRelayA_Action.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRelayA_Action.FormattingEnabled = True
        Me.cboRelayA_Action.Items.AddRange(New Object() {"OFF (NO ACTION)", "HIGH ALARM        (P > Setpoint = On)", "HIGH CONTROL   (P > Setpoint = Off)", "LOW ALARM         (P < Setpoint = On)", "LOW CONTROL    (P < Setpoint = Off)", "BAND  INSIDE       (P Inside Band =  On)", "BAND  OUTSIDE   (P Outside Band = On)", "LATCHED HIGH ALARM        (P > Setpoint = On)", "LATCHED HIGH CONTROL   (P > Setpoint = Off)", "LATCHED LOW ALARM         (P < Setpoint = On)", "LATCHED LOW CONTROL    (P < Setpoint = Off)", "LATCHED BAND  INSIDE       (P Inside Band =  On)", "LATCHED BAND  OUTSIDE   (P Outside Band = On)"})
        Me.cboRelayA_Action.Location = New System.Drawing.Point(54, 37)
        Me.cboRelayA_Action.Name = "cboRelayA_Action"
        Me.cboRelayA_Action.Size = New System.Drawing.Size(367, 23)
        Me.cboRelayA_Action.TabIndex = 255
        Me.DisplayOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DisplayOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DisplayOptions.Controls.Add(Me.PanelAvgLog)
        Me.DisplayOptions.Controls.Add(Me.PanelFrontButtons)
        Me.DisplayOptions.Controls.Add(Me.PanelDisplayOptions)
        Me.DisplayOptions.Controls.Add(Me.PanelLedOptions)
        Me.DisplayOptions.Location = New System.Drawing.Point(4, 25)
        Me.DisplayOptions.Name = "DisplayOptions"
        Me.DisplayOptions.Size = New System.Drawing.Size(942, 460)
        Me.DisplayOptions.TabIndex = 5
        Me.DisplayOptions.Text = "Basic Display Options"
        Me.PanelAvgLog.BackColor = System.Drawing.Color.LightCyan
        Me.PanelAvgLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAvgLog.Controls.Add(Me.Label93)
        Me.PanelAvgLog.Controls.Add(Me.Label96)
        Me.PanelAvgLog.Controls.Add(Me.NoAvgReadings)
        Me.PanelAvgLog.Controls.Add(Me.Label97)
        Me.PanelAvgLog.Controls.Add(Me.cboAvgLogUpdateRate)
        Me.PanelAvgLog.Location = New System.Drawing.Point(21, 378)
        Me.PanelAvgLog.Name = "PanelAvgLog"
        Me.PanelAvgLog.Size = New System.Drawing.Size(890, 55)
        Me.PanelAvgLog.TabIndex = 442
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(1, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(238, 20)
        Me.Label93.TabIndex = 409
        Me.Label93.Text = "Rolling Average Configuration :"
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(533, 17)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(121, 20)
        Me.Label96.TabIndex = 408
        Me.Label96.Text = "No of Readings :"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NoAvgReadings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NoAvgReadings.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.NoAvgReadings.Location = New System.Drawing.Point(660, 16)
        Me.NoAvgReadings.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NoAvgReadings.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NoAvgReadings.Name = "NoAvgReadings"
        Me.NoAvgReadings.Size = New System.Drawing.Size(112, 24)
        Me.NoAvgReadings.TabIndex = 407
        Me.NoAvgReadings.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NoAvgReadings.Value = New Decimal(New Integer() {500, 0, 0, 0})
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(261, 18)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(108, 20)
        Me.Label97.TabIndex = 397
        Me.Label97.Text = " Update Rate :"
        Me.cboAvgLogUpdateRate.BackColor = System.Drawing.SystemColors.Menu
        Me.cboAvgLogUpdateRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAvgLogUpdateRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAvgLogUpdateRate.FormattingEnabled = True
        Me.cboAvgLogUpdateRate.Items.AddRange(New Object() {"10 Seconds", "20 Seconds", "30 Seconds", "1 Minute", "2 Minutes", "5 Minutes", "10 Minutes", "30 Minutes", "1 Hour", "2 Hour"})
        Me.cboAvgLogUpdateRate.Location = New System.Drawing.Point(372, 17)
        Me.cboAvgLogUpdateRate.Name = "cboAvgLogUpdateRate"
        Me.cboAvgLogUpdateRate.Size = New System.Drawing.Size(112, 23)
        Me.cboAvgLogUpdateRate.TabIndex = 396
        Me.PanelFrontButtons.BackColor = System.Drawing.Color.LightCyan
        Me.PanelFrontButtons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelFrontButtons.Controls.Add(Me.LabelOffsetNote)
        Me.PanelFrontButtons.Controls.Add(Me.PictureBox2)
        Me.PanelFrontButtons.Controls.Add(Me.PictureBox1)
        Me.PanelFrontButtons.Controls.Add(Me.Panel13)
        Me.PanelFrontButtons.Controls.Add(Me.Label101)
        Me.PanelFrontButtons.Controls.Add(Me.Label91)
        Me.PanelFrontButtons.Controls.Add(Me.Panel10)
        Me.PanelFrontButtons.Location = New System.Drawing.Point(21, 175)
        Me.PanelFrontButtons.Name = "PanelFrontButtons"
        Me.PanelFrontButtons.Size = New System.Drawing.Size(890, 115)
        Me.PanelFrontButtons.TabIndex = 441
        Me.LabelOffsetNote.AutoSize = True
        Me.LabelOffsetNote.BackColor = System.Drawing.Color.Transparent
        Me.LabelOffsetNote.ForeColor = System.Drawing.Color.Red
        Me.LabelOffsetNote.Location = New System.Drawing.Point(237, 86)
        Me.LabelOffsetNote.Name = "LabelOffsetNote"
        Me.LabelOffsetNote.Size = New System.Drawing.Size(267, 16)
        Me.LabelOffsetNote.TabIndex = 280
        Me.LabelOffsetNote.Text = "- Go to 'Tranducer Options' Tab to configure"
        Me.PictureBox2.Image = My.Resources.Resources.relaybutton_blk
        Me.PictureBox2.Location = New System.Drawing.Point(526, 29)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Padding = New System.Windows.Forms.Padding(5)
        Me.PictureBox2.Size = New System.Drawing.Size(55, 55)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 279
        Me.PictureBox2.TabStop = False
        Me.PictureBox1.Image = My.Resources.Resources.minmaxbutton_blk
        Me.PictureBox1.Location = New System.Drawing.Point(68, 29)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Padding = New System.Windows.Forms.Padding(5)
        Me.PictureBox1.Size = New System.Drawing.Size(55, 55)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 278
        Me.PictureBox1.TabStop = False
        Me.Panel13.Controls.Add(Me.Relay_button_off)
        Me.Panel13.Controls.Add(Me.Relay_on_timestamp)
        Me.Panel13.Controls.Add(Me.Relay_button)
        Me.Panel13.Location = New System.Drawing.Point(603, 5)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(232, 79)
        Me.Panel13.TabIndex = 276
        Me.Relay_button_off.AutoSize = True
        Me.Relay_button_off.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Relay_button_off.Location = New System.Drawing.Point(20, 51)
        Me.Relay_button_off.Name = "Relay_button_off"
        Me.Relay_button_off.Size = New System.Drawing.Size(157, 22)
        Me.Relay_button_off.TabIndex = 264
        Me.Relay_button_off.TabStop = True
        Me.Relay_button_off.Text = "Locked (non Active)"
        Me.Relay_button_off.UseVisualStyleBackColor = True
        Me.Relay_on_timestamp.AutoSize = True
        Me.Relay_on_timestamp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Relay_on_timestamp.Location = New System.Drawing.Point(20, 27)
        Me.Relay_on_timestamp.Name = "Relay_on_timestamp"
        Me.Relay_on_timestamp.Size = New System.Drawing.Size(172, 22)
        Me.Relay_on_timestamp.TabIndex = 263
        Me.Relay_on_timestamp.TabStop = True
        Me.Relay_on_timestamp.Text = "Active with time stamp"
        Me.Relay_on_timestamp.UseVisualStyleBackColor = True
        Me.Relay_button.AutoSize = True
        Me.Relay_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Relay_button.Location = New System.Drawing.Point(20, 3)
        Me.Relay_button.Name = "Relay_button"
        Me.Relay_button.Size = New System.Drawing.Size(65, 22)
        Me.Relay_button.TabIndex = 262
        Me.Relay_button.TabStop = True
        Me.Relay_button.Text = "Active"
        Me.Relay_button.UseVisualStyleBackColor = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(479, 1)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(121, 20)
        Me.Label101.TabIndex = 275
        Me.Label101.Text = " Relay Button :"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(-1, -1)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(143, 25)
        Me.Label91.TabIndex = 261
        Me.Label91.Text = " Max/Min Button :"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel10.Controls.Add(Me.SelectOffset)
        Me.Panel10.Controls.Add(Me.max_buttons_off)
        Me.Panel10.Controls.Add(Me.MaxMinAvgDate)
        Me.Panel10.Controls.Add(Me.MaxMin)
        Me.Panel10.Location = New System.Drawing.Point(141, 5)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(232, 105)
        Me.Panel10.TabIndex = 274
        Me.SelectOffset.AutoSize = True
        Me.SelectOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.SelectOffset.Location = New System.Drawing.Point(20, 76)
        Me.SelectOffset.Name = "SelectOffset"
        Me.SelectOffset.Size = New System.Drawing.Size(66, 22)
        Me.SelectOffset.TabIndex = 265
        Me.SelectOffset.TabStop = True
        Me.SelectOffset.Text = "Offset"
        Me.SelectOffset.UseVisualStyleBackColor = True
        Me.max_buttons_off.AutoSize = True
        Me.max_buttons_off.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.max_buttons_off.Location = New System.Drawing.Point(20, 51)
        Me.max_buttons_off.Name = "max_buttons_off"
        Me.max_buttons_off.Size = New System.Drawing.Size(157, 22)
        Me.max_buttons_off.TabIndex = 264
        Me.max_buttons_off.TabStop = True
        Me.max_buttons_off.Text = "Locked (non Active)"
        Me.max_buttons_off.UseVisualStyleBackColor = True
        Me.MaxMinAvgDate.AutoSize = True
        Me.MaxMinAvgDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.MaxMinAvgDate.Location = New System.Drawing.Point(20, 26)
        Me.MaxMinAvgDate.Name = "MaxMinAvgDate"
        Me.MaxMinAvgDate.Size = New System.Drawing.Size(172, 22)
        Me.MaxMinAvgDate.TabIndex = 263
        Me.MaxMinAvgDate.TabStop = True
        Me.MaxMinAvgDate.Text = "Active with time stamp"
        Me.MaxMinAvgDate.UseVisualStyleBackColor = True
        Me.MaxMin.AutoSize = True
        Me.MaxMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.MaxMin.Location = New System.Drawing.Point(20, 3)
        Me.MaxMin.Name = "MaxMin"
        Me.MaxMin.Size = New System.Drawing.Size(65, 22)
        Me.MaxMin.TabIndex = 262
        Me.MaxMin.TabStop = True
        Me.MaxMin.Text = "Active"
        Me.MaxMin.UseVisualStyleBackColor = True
        Me.PanelDisplayOptions.BackColor = System.Drawing.Color.LightCyan
        Me.PanelDisplayOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelDisplayOptions.Controls.Add(Me.cboUpdateRate)
        Me.PanelDisplayOptions.Controls.Add(Me.Label23)
        Me.PanelDisplayOptions.Controls.Add(Me.Label21)
        Me.PanelDisplayOptions.Controls.Add(Me.DisplayVariables)
        Me.PanelDisplayOptions.Controls.Add(Me.Label87)
        Me.PanelDisplayOptions.Controls.Add(Me.temperatureunits)
        Me.PanelDisplayOptions.Controls.Add(Me.Label7)
        Me.PanelDisplayOptions.Location = New System.Drawing.Point(21, 22)
        Me.PanelDisplayOptions.Name = "PanelDisplayOptions"
        Me.PanelDisplayOptions.Size = New System.Drawing.Size(890, 127)
        Me.PanelDisplayOptions.TabIndex = 440
        Me.cboUpdateRate.AutoCompleteCustomSource.AddRange(New String() {"Temperature (00000.0)", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
    End Sub

End Class
