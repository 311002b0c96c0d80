Partial Class DM670TM
    Inherits System.Windows.Forms.Form

    ' Basic display options tab, relay A bands and diagrams, advanced display options tab (messages as in DM670PM/DM650LP).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'DisplayMode
        '
        Me.DisplayMode.Controls.Add(Me.PanelProfile)
        Me.DisplayMode.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DisplayMode.Location = New System.Drawing.Point(4, 25)
        Me.DisplayMode.Name = "DisplayMode"
        Me.DisplayMode.Size = New System.Drawing.Size(942, 455)
        Me.DisplayMode.Text = "Basic Display Options"
        '
        'PanelProfile
        '
        Me.PanelProfile.Controls.Add(Me.Panel1)
        Me.PanelProfile.Controls.Add(Me.Panel9)
        Me.PanelProfile.Controls.Add(Me.Panel2)
        Me.PanelProfile.Controls.Add(Me.Panel13)
        Me.PanelProfile.Controls.Add(Me.Panel16)
        Me.PanelProfile.Controls.Add(Me.PanelAvgLog)
        Me.PanelProfile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelProfile.Name = "PanelProfile"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton_degC)
        Me.Panel1.Controls.Add(Me.RadioButton_degF)
        Me.Panel1.Location = New System.Drawing.Point(21, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(890, 42)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'RadioButton_degC
        '
        Me.RadioButton_degC.Location = New System.Drawing.Point(8, 6)
        Me.RadioButton_degC.Name = "RadioButton_degC"
        Me.RadioButton_degC.Size = New System.Drawing.Size(200, 24)
        Me.RadioButton_degC.Text = "Display °C"
        '
        'RadioButton_degF
        '
        Me.RadioButton_degF.Location = New System.Drawing.Point(218, 6)
        Me.RadioButton_degF.Name = "RadioButton_degF"
        Me.RadioButton_degF.Size = New System.Drawing.Size(200, 24)
        Me.RadioButton_degF.Text = "Display °F"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.lblSetpointDegC)
        Me.Panel9.Controls.Add(Me.display_bias)
        Me.Panel9.Controls.Add(Me.lblSetpointDegF)
        Me.Panel9.Controls.Add(Me.display_bias_F)
        Me.Panel9.Location = New System.Drawing.Point(21, 64)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(890, 42)
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'lblSetpointDegC
        '
        Me.lblSetpointDegC.Location = New System.Drawing.Point(8, 6)
        Me.lblSetpointDegC.Name = "lblSetpointDegC"
        Me.lblSetpointDegC.Size = New System.Drawing.Size(200, 24)
        Me.lblSetpointDegC.Text = "Display bias °C :"
        '
        'display_bias
        '
        Me.display_bias.Location = New System.Drawing.Point(218, 6)
        Me.display_bias.Name = "display_bias"
        Me.display_bias.Size = New System.Drawing.Size(200, 24)
        '
        'lblSetpointDegF
        '
        Me.lblSetpointDegF.Location = New System.Drawing.Point(428, 6)
        Me.lblSetpointDegF.Name = "lblSetpointDegF"
        Me.lblSetpointDegF.Size = New System.Drawing.Size(200, 24)
        Me.lblSetpointDegF.Text = "Display bias °F :"
        '
        'display_bias_F
        '
        Me.display_bias_F.Location = New System.Drawing.Point(638, 6)
        Me.display_bias_F.Name = "display_bias_F"
        Me.display_bias_F.Size = New System.Drawing.Size(200, 24)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.TripAlert)
        Me.Panel2.Location = New System.Drawing.Point(21, 118)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(890, 42)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(8, 6)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(200, 24)
        Me.Label39.Text = "Alert LED Flash Option"
        '
        'TripAlert
        '
        Me.TripAlert.Location = New System.Drawing.Point(218, 6)
        Me.TripAlert.Name = "TripAlert"
        Me.TripAlert.Size = New System.Drawing.Size(200, 24)
        Me.TripAlert.Text = "Relay (On)"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Relay_button)
        Me.Panel13.Controls.Add(Me.Relay_on_timestamp)
        Me.Panel13.Controls.Add(Me.Relay_button_off)
        Me.Panel13.Location = New System.Drawing.Point(21, 172)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(890, 42)
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Relay_button
        '
        Me.Relay_button.Location = New System.Drawing.Point(8, 6)
        Me.Relay_button.Name = "Relay_button"
        Me.Relay_button.Size = New System.Drawing.Size(200, 24)
        Me.Relay_button.Text = "Relay button on"
        '
        'Relay_on_timestamp
        '
        Me.Relay_on_timestamp.Location = New System.Drawing.Point(218, 6)
        Me.Relay_on_timestamp.Name = "Relay_on_timestamp"
        Me.Relay_on_timestamp.Size = New System.Drawing.Size(200, 24)
        Me.Relay_on_timestamp.Text = "Relay on time stamp"
        '
        'Relay_button_off
        '
        Me.Relay_button_off.Location = New System.Drawing.Point(428, 6)
        Me.Relay_button_off.Name = "Relay_button_off"
        Me.Relay_button_off.Size = New System.Drawing.Size(200, 24)
        Me.Relay_button_off.Text = "Relay button off"
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.MaxMin)
        Me.Panel16.Controls.Add(Me.MaxMinAvgDate)
        Me.Panel16.Controls.Add(Me.max_buttons_off)
        Me.Panel16.Location = New System.Drawing.Point(21, 226)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(890, 42)
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'MaxMin
        '
        Me.MaxMin.Location = New System.Drawing.Point(8, 6)
        Me.MaxMin.Name = "MaxMin"
        Me.MaxMin.Size = New System.Drawing.Size(200, 24)
        Me.MaxMin.Text = "Max / Min"
        '
        'MaxMinAvgDate
        '
        Me.MaxMinAvgDate.Location = New System.Drawing.Point(218, 6)
        Me.MaxMinAvgDate.Name = "MaxMinAvgDate"
        Me.MaxMinAvgDate.Size = New System.Drawing.Size(200, 24)
        Me.MaxMinAvgDate.Text = "Max / Min / Avg with date"
        '
        'max_buttons_off
        '
        Me.max_buttons_off.Location = New System.Drawing.Point(428, 6)
        Me.max_buttons_off.Name = "max_buttons_off"
        Me.max_buttons_off.Size = New System.Drawing.Size(200, 24)
        Me.max_buttons_off.Text = "Max / Min buttons off"
        '
        'PanelAvgLog
        '
        Me.PanelAvgLog.Controls.Add(Me.Label87)
        Me.PanelAvgLog.Controls.Add(Me.NoAvgReadings)
        Me.PanelAvgLog.Controls.Add(Me.Label80)
        Me.PanelAvgLog.Controls.Add(Me.cboAvgLogUpdateRate)
        Me.PanelAvgLog.Location = New System.Drawing.Point(21, 280)
        Me.PanelAvgLog.Name = "PanelAvgLog"
        Me.PanelAvgLog.Size = New System.Drawing.Size(890, 42)
        Me.PanelAvgLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(8, 6)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(200, 24)
        Me.Label87.Text = "Readings averaged :"
        '
        'NoAvgReadings
        '
        Me.NoAvgReadings.Location = New System.Drawing.Point(218, 6)
        Me.NoAvgReadings.Name = "NoAvgReadings"
        Me.NoAvgReadings.Size = New System.Drawing.Size(200, 24)
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(428, 6)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(200, 24)
        Me.Label80.Text = "Average log update rate :"
        '
        'cboAvgLogUpdateRate
        '
        Me.cboAvgLogUpdateRate.Location = New System.Drawing.Point(638, 6)
        Me.cboAvgLogUpdateRate.Name = "cboAvgLogUpdateRate"
        Me.cboAvgLogUpdateRate.Size = New System.Drawing.Size(200, 24)
        '
        'cboAvgLogUpdateRate
        '
        Me.cboAvgLogUpdateRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAvgLogUpdateRate.Items.AddRange(New Object() {"10 Seconds", "20 Seconds", "30 Seconds", "1 Minute", "2 Minutes", "5 Minutes", "10 Minutes", "30 Minutes", "1 Hour", "2 Hour"})
        '
        'NoAvgReadings
        '
        Me.NoAvgReadings.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NoAvgReadings.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'SetPoint_A
        '
        Me.SetPoint_A.DecimalPlaces = 1
        Me.SetPoint_A.Location = New System.Drawing.Point(109, 64)
        Me.SetPoint_A.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.SetPoint_A.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.SetPoint_A.Name = "SetPoint_A"
        Me.SetPoint_A.Size = New System.Drawing.Size(106, 22)
        Me.SetPoint_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HighBand_A
        '
        Me.HighBand_A.DecimalPlaces = 1
        Me.HighBand_A.Location = New System.Drawing.Point(109, 64)
        Me.HighBand_A.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.HighBand_A.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.HighBand_A.Name = "HighBand_A"
        Me.HighBand_A.Size = New System.Drawing.Size(106, 22)
        Me.HighBand_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LowBand_A
        '
        Me.LowBand_A.DecimalPlaces = 1
        Me.LowBand_A.Location = New System.Drawing.Point(109, 92)
        Me.LowBand_A.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.LowBand_A.Minimum = New Decimal(New Integer() {270, 0, 0, -2147483648})
        Me.LowBand_A.Name = "LowBand_A"
        Me.LowBand_A.Size = New System.Drawing.Size(106, 22)
        Me.LowBand_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DeadBand_A
        '
        Me.DeadBand_A.DecimalPlaces = 1
        Me.DeadBand_A.Location = New System.Drawing.Point(109, 120)
        Me.DeadBand_A.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.DeadBand_A.Name = "DeadBand_A"
        Me.DeadBand_A.Size = New System.Drawing.Size(106, 22)
        Me.DeadBand_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SetPoint_A_F
        '
        Me.SetPoint_A_F.DecimalPlaces = 2
        Me.SetPoint_A_F.Location = New System.Drawing.Point(243, 65)
        Me.SetPoint_A_F.Maximum = New Decimal(New Integer() {9032, 0, 0, 0})
        Me.SetPoint_A_F.Minimum = New Decimal(New Integer() {486, 0, 0, -2147483648})
        Me.SetPoint_A_F.Name = "SetPoint_A_F"
        Me.SetPoint_A_F.Size = New System.Drawing.Size(106, 22)
        Me.SetPoint_A_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HighBand_A_F
        '
        Me.HighBand_A_F.DecimalPlaces = 2
        Me.HighBand_A_F.Location = New System.Drawing.Point(243, 64)
        Me.HighBand_A_F.Maximum = New Decimal(New Integer() {9032, 0, 0, 0})
        Me.HighBand_A_F.Minimum = New Decimal(New Integer() {486, 0, 0, -2147483648})
        Me.HighBand_A_F.Name = "HighBand_A_F"
        Me.HighBand_A_F.Size = New System.Drawing.Size(106, 22)
        Me.HighBand_A_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighBand_A_F.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'lblDeadBandA
        '
        Me.lblDeadBandA.Location = New System.Drawing.Point(3, 122)
        Me.lblDeadBandA.Name = "lblDeadBandA"
        Me.lblDeadBandA.Size = New System.Drawing.Size(100, 20)
        Me.lblDeadBandA.Text = "Dead Band :"
        '
        'PictureBoxRlyKeyDia
        '
        Me.PictureBoxRlyKeyDia.Location = New System.Drawing.Point(610, 257)
        Me.PictureBoxRlyKeyDia.Name = "PictureBoxRlyKeyDia"
        Me.PictureBoxRlyKeyDia.Size = New System.Drawing.Size(112, 130)
        Me.PictureBoxRlyKeyDia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRlyKeyDia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'PictureBoxRly1Dia
        '
        Me.PictureBoxRly1Dia.Location = New System.Drawing.Point(269, 257)
        Me.PictureBoxRly1Dia.Name = "PictureBoxRly1Dia"
        Me.PictureBoxRly1Dia.Size = New System.Drawing.Size(335, 193)
        Me.PictureBoxRly1Dia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxRly1Dia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'PictureBoxRly2Dia
        '
        Me.PictureBoxRly2Dia.Location = New System.Drawing.Point(539, 259)
        Me.PictureBoxRly2Dia.Name = "PictureBoxRly2Dia"
        Me.PictureBoxRly2Dia.Size = New System.Drawing.Size(335, 193)
        Me.PictureBoxRly2Dia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'AdvancedMessage
        '
        Me.AdvancedMessage.Controls.Add(Me.Panel8)
        Me.AdvancedMessage.Controls.Add(Me.TextBoxmessage0)
        Me.AdvancedMessage.Controls.Add(Me.TextBoxmessage1)
        Me.AdvancedMessage.Controls.Add(Me.TextBoxmessage2)
        Me.AdvancedMessage.Controls.Add(Me.TextBoxmessage3)
        Me.AdvancedMessage.Controls.Add(Me.TextBoxmessage4)
        Me.AdvancedMessage.Controls.Add(Me.TextBoxmessage5)
        Me.AdvancedMessage.Controls.Add(Me.TextBoxmessage6)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumberHeader)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber0)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber1)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber2)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber3)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber4)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber5)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber6)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber7)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber8)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber9)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber10)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber11)
        Me.AdvancedMessage.Controls.Add(Me.LabelNumber12)
        Me.AdvancedMessage.Controls.Add(Me.LabelMessageHeader)
        Me.AdvancedMessage.Controls.Add(Me.TextBoxSensorError)
        Me.AdvancedMessage.Controls.Add(Me.TextBoxMsgDisplay)
        Me.AdvancedMessage.Controls.Add(Me.TextBoxTimeDateNow)
        Me.AdvancedMessage.Controls.Add(Me.TextBoxMsgAmb)
        Me.AdvancedMessage.Controls.Add(Me.lblRelayMessage)
        Me.AdvancedMessage.Controls.Add(Me.lblRelayBMessage)
        Me.AdvancedMessage.Controls.Add(Me.ComboBoxrelaymessage_on_A)
        Me.AdvancedMessage.Controls.Add(Me.ComboBoxrelaymessage_off_A)
        Me.AdvancedMessage.Controls.Add(Me.ComboBoxrelaymessage_on_B)
        Me.AdvancedMessage.Controls.Add(Me.ComboBoxrelaymessage_off_B)
        Me.AdvancedMessage.Controls.Add(Me.labelMessage11On)
        Me.AdvancedMessage.Controls.Add(Me.labelMessage11Off)
        Me.AdvancedMessage.Controls.Add(Me.labelMessage12On)
        Me.AdvancedMessage.Controls.Add(Me.labelMessage12Off)
        Me.AdvancedMessage.Controls.Add(Me.LabelDisplayMenu)
        Me.AdvancedMessage.Controls.Add(Me.AdvancedModeCheckBox)
        Me.AdvancedMessage.Controls.Add(Me.LabelRangeHeader)
        Me.AdvancedMessage.Controls.Add(Me.LabelAlertHeader)
        Me.AdvancedMessage.Controls.Add(Me.LabelMsgAHeader)
        Me.AdvancedMessage.Controls.Add(Me.LabelMsgBHeader)
        Me.AdvancedMessage.Controls.Add(Me.AlertMessageCheckBox)
        Me.AdvancedMessage.Controls.Add(Me.ResetRangesButton)
        Me.AdvancedMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AdvancedMessage.Location = New System.Drawing.Point(4, 25)
        Me.AdvancedMessage.Name = "AdvancedMessage"
        Me.AdvancedMessage.Size = New System.Drawing.Size(942, 455)
        Me.AdvancedMessage.Text = "Advanced Display Options"
        '
        'LabelNumber12
        '
        Me.LabelNumber12.Location = New System.Drawing.Point(492, 345)
        Me.LabelNumber12.Name = "LabelNumber12"
        Me.LabelNumber12.Size = New System.Drawing.Size(30, 51)
        Me.LabelNumber12.Text = "12"
        Me.LabelNumber12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRelayBMessage
        '
        Me.lblRelayBMessage.Location = New System.Drawing.Point(560, 357)
        Me.lblRelayBMessage.Name = "lblRelayBMessage"
        Me.lblRelayBMessage.Size = New System.Drawing.Size(369, 47)
        Me.lblRelayBMessage.Text = "Relay 2 Message"
        Me.lblRelayBMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBoxrelaymessage_on_A
        '
        Me.ComboBoxrelaymessage_on_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_on_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", ""})
        Me.ComboBoxrelaymessage_on_A.Location = New System.Drawing.Point(708, 327)
        Me.ComboBoxrelaymessage_on_A.Name = "ComboBoxrelaymessage_on_A"
        Me.ComboBoxrelaymessage_on_A.Size = New System.Drawing.Size(52, 21)
        '
        'ComboBoxrelaymessage_off_A
        '
        Me.ComboBoxrelaymessage_off_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_off_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxrelaymessage_off_A.Location = New System.Drawing.Point(818, 327)
        Me.ComboBoxrelaymessage_off_A.Name = "ComboBoxrelaymessage_off_A"
        Me.ComboBoxrelaymessage_off_A.Size = New System.Drawing.Size(52, 21)
        '
        'ComboBoxrelaymessage_on_B
        '
        Me.ComboBoxrelaymessage_on_B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_on_B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.ComboBoxrelaymessage_on_B.Location = New System.Drawing.Point(708, 378)
        Me.ComboBoxrelaymessage_on_B.Name = "ComboBoxrelaymessage_on_B"
        Me.ComboBoxrelaymessage_on_B.Size = New System.Drawing.Size(52, 21)
        '
        'ComboBoxrelaymessage_off_B
        '
        Me.ComboBoxrelaymessage_off_B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_off_B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.ComboBoxrelaymessage_off_B.Location = New System.Drawing.Point(818, 378)
        Me.ComboBoxrelaymessage_off_B.Name = "ComboBoxrelaymessage_off_B"
        Me.ComboBoxrelaymessage_off_B.Size = New System.Drawing.Size(52, 21)
        '
        'labelMessage12On
        '
        Me.labelMessage12On.Location = New System.Drawing.Point(705, 361)
        Me.labelMessage12On.Name = "labelMessage12On"
        Me.labelMessage12On.Size = New System.Drawing.Size(68, 20)
        Me.labelMessage12On.Text = "On Msg No:"
        '
        'labelMessage12Off
        '
        Me.labelMessage12Off.Location = New System.Drawing.Point(813, 361)
        Me.labelMessage12Off.Name = "labelMessage12Off"
        Me.labelMessage12Off.Size = New System.Drawing.Size(67, 20)
        Me.labelMessage12Off.Text = "Off Msg No:"
        '
        'AlertMessageCheckBox
        '
        Me.AlertMessageCheckBox.AutoSize = True
        Me.AlertMessageCheckBox.Location = New System.Drawing.Point(522, 402)
        Me.AlertMessageCheckBox.Name = "AlertMessageCheckBox"
        Me.AlertMessageCheckBox.Size = New System.Drawing.Size(339, 22)
        Me.AlertMessageCheckBox.Text = "Msg B displays Alert Status when in Alert Status"
        '
        'ResetRangesButton
        '
        Me.ResetRangesButton.Location = New System.Drawing.Point(406, 408)
        Me.ResetRangesButton.Name = "ResetRangesButton"
        Me.ResetRangesButton.Size = New System.Drawing.Size(62, 23)
        Me.ResetRangesButton.Text = "Reset"
        '
        'NumericUpDownRange1_F .. NumericUpDownRange7_F
        '
        Me.Panel8.Controls.Add(Me.NumericUpDownRange1_F)
        Me.NumericUpDownRange1_F.DecimalPlaces = 1
        Me.NumericUpDownRange1_F.Location = New System.Drawing.Point(4, 47)
        Me.NumericUpDownRange1_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange1_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange1_F.Name = "NumericUpDownRange1_F"
        Me.NumericUpDownRange1_F.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange1_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange1_F.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDownRange1_F.Location = New System.Drawing.Point(4, 43)
        Me.NumericUpDownRange1_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange1_F.BringToFront()
        Me.Panel8.Controls.Add(Me.NumericUpDownRange2_F)
        Me.NumericUpDownRange2_F.DecimalPlaces = 1
        Me.NumericUpDownRange2_F.Location = New System.Drawing.Point(4, 86)
        Me.NumericUpDownRange2_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange2_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange2_F.Name = "NumericUpDownRange2_F"
        Me.NumericUpDownRange2_F.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange2_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange2_F.Value = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownRange2_F.Location = New System.Drawing.Point(4, 82)
        Me.NumericUpDownRange2_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange2_F.BringToFront()
        Me.Panel8.Controls.Add(Me.NumericUpDownRange3_F)
        Me.NumericUpDownRange3_F.DecimalPlaces = 1
        Me.NumericUpDownRange3_F.Location = New System.Drawing.Point(4, 125)
        Me.NumericUpDownRange3_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange3_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange3_F.Name = "NumericUpDownRange3_F"
        Me.NumericUpDownRange3_F.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange3_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange3_F.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDownRange3_F.Location = New System.Drawing.Point(4, 121)
        Me.NumericUpDownRange3_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange3_F.BringToFront()
        Me.Panel8.Controls.Add(Me.NumericUpDownRange4_F)
        Me.NumericUpDownRange4_F.DecimalPlaces = 1
        Me.NumericUpDownRange4_F.Location = New System.Drawing.Point(4, 164)
        Me.NumericUpDownRange4_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange4_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange4_F.Name = "NumericUpDownRange4_F"
        Me.NumericUpDownRange4_F.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange4_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange4_F.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownRange4_F.Location = New System.Drawing.Point(4, 160)
        Me.NumericUpDownRange4_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange4_F.BringToFront()
        Me.Panel8.Controls.Add(Me.NumericUpDownRange5_F)
        Me.NumericUpDownRange5_F.DecimalPlaces = 1
        Me.NumericUpDownRange5_F.Location = New System.Drawing.Point(4, 203)
        Me.NumericUpDownRange5_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange5_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange5_F.Name = "NumericUpDownRange5_F"
        Me.NumericUpDownRange5_F.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange5_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange5_F.Value = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDownRange5_F.Location = New System.Drawing.Point(4, 199)
        Me.NumericUpDownRange5_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange5_F.BringToFront()
        Me.Panel8.Controls.Add(Me.NumericUpDownRange6_F)
        Me.NumericUpDownRange6_F.DecimalPlaces = 1
        Me.NumericUpDownRange6_F.Location = New System.Drawing.Point(4, 242)
        Me.NumericUpDownRange6_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange6_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange6_F.Name = "NumericUpDownRange6_F"
        Me.NumericUpDownRange6_F.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange6_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange6_F.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDownRange6_F.Location = New System.Drawing.Point(4, 238)
        Me.NumericUpDownRange6_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange6_F.BringToFront()
        Me.Panel8.Controls.Add(Me.NumericUpDownRange7_F)
        Me.NumericUpDownRange7_F.DecimalPlaces = 1
        Me.NumericUpDownRange7_F.Location = New System.Drawing.Point(4, 281)
        Me.NumericUpDownRange7_F.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange7_F.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange7_F.Name = "NumericUpDownRange7_F"
        Me.NumericUpDownRange7_F.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange7_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange7_F.Location = New System.Drawing.Point(4, 277)
        Me.NumericUpDownRange7_F.Size = New System.Drawing.Size(95, 22)
        Me.NumericUpDownRange7_F.BringToFront()
        '
        'ClearLogData
        '
        Me.Panel3.Controls.Add(Me.ClearLogData)
    End Sub

End Class
