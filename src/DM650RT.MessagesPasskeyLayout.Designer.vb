Partial Class DM650RT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.CheckBoxAlert6.TabIndex = 297
        Me.CheckBoxAlert6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert6.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert5
        '
        Me.CheckBoxAlert5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert5.AutoSize = True
        Me.CheckBoxAlert5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert5.Location = New System.Drawing.Point(296, 208)
        Me.CheckBoxAlert5.Name = "CheckBoxAlert5"
        Me.CheckBoxAlert5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert5.TabIndex = 296
        Me.CheckBoxAlert5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert5.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert4
        '
        Me.CheckBoxAlert4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert4.AutoSize = True
        Me.CheckBoxAlert4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert4.Location = New System.Drawing.Point(296, 169)
        Me.CheckBoxAlert4.Name = "CheckBoxAlert4"
        Me.CheckBoxAlert4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert4.TabIndex = 295
        Me.CheckBoxAlert4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert4.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert3
        '
        Me.CheckBoxAlert3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert3.AutoSize = True
        Me.CheckBoxAlert3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert3.Location = New System.Drawing.Point(296, 130)
        Me.CheckBoxAlert3.Name = "CheckBoxAlert3"
        Me.CheckBoxAlert3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert3.TabIndex = 294
        Me.CheckBoxAlert3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert3.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert2
        '
        Me.CheckBoxAlert2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert2.AutoSize = True
        Me.CheckBoxAlert2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert2.Location = New System.Drawing.Point(296, 91)
        Me.CheckBoxAlert2.Name = "CheckBoxAlert2"
        Me.CheckBoxAlert2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert2.TabIndex = 293
        Me.CheckBoxAlert2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert2.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert0
        '
        Me.CheckBoxAlert0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert0.AutoSize = True
        Me.CheckBoxAlert0.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert0.Location = New System.Drawing.Point(296, 13)
        Me.CheckBoxAlert0.Name = "CheckBoxAlert0"
        Me.CheckBoxAlert0.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert0.TabIndex = 14
        Me.CheckBoxAlert0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert0.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert1
        '
        Me.CheckBoxAlert1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert1.AutoSize = True
        Me.CheckBoxAlert1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert1.Location = New System.Drawing.Point(296, 52)
        Me.CheckBoxAlert1.Name = "CheckBoxAlert1"
        Me.CheckBoxAlert1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert1.TabIndex = 15
        Me.CheckBoxAlert1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert1.UseVisualStyleBackColor = True
        '
        'lblRange6
        '
        Me.lblRange6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRange6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange6.Location = New System.Drawing.Point(133, 242)
        Me.lblRange6.Name = "lblRange6"
        Me.lblRange6.Size = New System.Drawing.Size(21, 22)
        Me.lblRange6.TabIndex = 296
        Me.lblRange6.Text = "to"
        Me.lblRange6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxMsgB1
        '
        Me.ComboBoxMsgB1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB1.FormattingEnabled = True
        Me.ComboBoxMsgB1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB1.Location = New System.Drawing.Point(395, 48)
        Me.ComboBoxMsgB1.Name = "ComboBoxMsgB1"
        Me.ComboBoxMsgB1.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgB1.TabIndex = 303
        '
        'ComboBoxMsgB0
        '
        Me.ComboBoxMsgB0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB0.FormattingEnabled = True
        Me.ComboBoxMsgB0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB0.Location = New System.Drawing.Point(394, 9)
        Me.ComboBoxMsgB0.MaxLength = 1000
        Me.ComboBoxMsgB0.Name = "ComboBoxMsgB0"
        Me.ComboBoxMsgB0.Size = New System.Drawing.Size(48, 24)
        Me.ComboBoxMsgB0.TabIndex = 304
        '
        'LabelCopyRange6
        '
        Me.LabelCopyRange6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange6.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange6.Location = New System.Drawing.Point(167, 241)
        Me.LabelCopyRange6.Name = "LabelCopyRange6"
        Me.LabelCopyRange6.Size = New System.Drawing.Size(110, 24)
        Me.LabelCopyRange6.TabIndex = 330
        Me.LabelCopyRange6.Text = "0.000"
        Me.LabelCopyRange6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDownRange1
        '
        Me.NumericUpDownRange1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange1.DecimalPlaces = 1
        Me.NumericUpDownRange1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange1.Location = New System.Drawing.Point(9, 48)
        Me.NumericUpDownRange1.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.NumericUpDownRange1.Minimum = New Decimal(New Integer() {1410065408, 2, 0, -2147483648})
        Me.NumericUpDownRange1.Name = "NumericUpDownRange1"
        Me.NumericUpDownRange1.Size = New System.Drawing.Size(110, 22)
        Me.NumericUpDownRange1.TabIndex = 308
        Me.NumericUpDownRange1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'LabelMsgBHeader
        '
        Me.LabelMsgBHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgBHeader.Location = New System.Drawing.Point(398, 66)
        Me.LabelMsgBHeader.Name = "LabelMsgBHeader"
        Me.LabelMsgBHeader.Size = New System.Drawing.Size(63, 20)
        Me.LabelMsgBHeader.TabIndex = 498
        Me.LabelMsgBHeader.Text = "Msg B"
        Me.LabelMsgBHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMsgAHeader
        '
        Me.LabelMsgAHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgAHeader.Location = New System.Drawing.Point(335, 66)
        Me.LabelMsgAHeader.Name = "LabelMsgAHeader"
        Me.LabelMsgAHeader.Size = New System.Drawing.Size(58, 20)
        Me.LabelMsgAHeader.TabIndex = 497
        Me.LabelMsgAHeader.Text = "Msg A"
        Me.LabelMsgAHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelAlertHeader
        '
        Me.LabelAlertHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlertHeader.Location = New System.Drawing.Point(239, 66)
        Me.LabelAlertHeader.Name = "LabelAlertHeader"
        Me.LabelAlertHeader.Size = New System.Drawing.Size(90, 20)
        Me.LabelAlertHeader.TabIndex = 496
        Me.LabelAlertHeader.Text = "Alert (led)"
        Me.LabelAlertHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelRangeHeader
        '
        Me.LabelRangeHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRangeHeader.ForeColor = System.Drawing.Color.Blue
        Me.LabelRangeHeader.Location = New System.Drawing.Point(11, 66)
        Me.LabelRangeHeader.Name = "LabelRangeHeader"
        Me.LabelRangeHeader.Size = New System.Drawing.Size(223, 20)
        Me.LabelRangeHeader.TabIndex = 495
        Me.LabelRangeHeader.Text = "PV Range "
        Me.LabelRangeHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.LightCyan
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.Label65)
        Me.Panel15.Controls.Add(Me.AlertMessageCheckBox)
        Me.Panel15.Location = New System.Drawing.Point(761, 217)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(86, 121)
        Me.Panel15.TabIndex = 494
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(3, 7)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(82, 83)
        Me.Label65.TabIndex = 453
        Me.Label65.Text = "On Alert Display Alert Info for MsgB"
        '
        'AlertMessageCheckBox
        '
        Me.AlertMessageCheckBox.AutoSize = True
        Me.AlertMessageCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlertMessageCheckBox.Location = New System.Drawing.Point(6, 93)
        Me.AlertMessageCheckBox.Name = "AlertMessageCheckBox"
        Me.AlertMessageCheckBox.Size = New System.Drawing.Size(52, 22)
        Me.AlertMessageCheckBox.TabIndex = 452
        Me.AlertMessageCheckBox.Text = "Yes"
        Me.AlertMessageCheckBox.UseVisualStyleBackColor = True
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(523, 217)
        Me.TextBox6.MaxLength = 32
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(232, 22)
        Me.TextBox6.TabIndex = 489
        Me.TextBox6.Text = "Signal Error"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(522, 45)
        Me.TextBox3.MaxLength = 32
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(232, 22)
        Me.TextBox3.TabIndex = 488
        Me.TextBox3.Text = "Message Not Displayed"
        '
        'LabelNumber0
        '
        Me.LabelNumber0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber0.Location = New System.Drawing.Point(492, 45)
        Me.LabelNumber0.Name = "LabelNumber0"
        Me.LabelNumber0.Size = New System.Drawing.Size(24, 20)
        Me.LabelNumber0.TabIndex = 487
        Me.LabelNumber0.Text = "0"
        Me.LabelNumber0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelMessageHeader
        '
        Me.LabelMessageHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMessageHeader.Location = New System.Drawing.Point(520, 22)
        Me.LabelMessageHeader.Name = "LabelMessageHeader"
        Me.LabelMessageHeader.Size = New System.Drawing.Size(125, 20)
        Me.LabelMessageHeader.TabIndex = 486
        Me.LabelMessageHeader.Text = "Message"
        '
        'LabelNumberHeader
        '
        Me.LabelNumberHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumberHeader.Location = New System.Drawing.Point(472, 22)
        Me.LabelNumberHeader.Name = "LabelNumberHeader"
        Me.LabelNumberHeader.Size = New System.Drawing.Size(33, 20)
        Me.LabelNumberHeader.TabIndex = 485
        Me.LabelNumberHeader.Text = "No"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(522, 298)
        Me.TextBox4.MaxLength = 32
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(232, 22)
        Me.TextBox4.TabIndex = 484
        Me.TextBox4.Text = "Time Date Now"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(522, 270)
        Me.TextBox2.MaxLength = 32
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(232, 22)
        Me.TextBox2.TabIndex = 483
        Me.TextBox2.Text = "Batch Counter"
        '
        'TextBoxSensorError
        '
        Me.TextBoxSensorError.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxSensorError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSensorError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSensorError.ForeColor = System.Drawing.Color.Black
        Me.TextBoxSensorError.Location = New System.Drawing.Point(522, 242)
        Me.TextBoxSensorError.MaxLength = 32
        Me.TextBoxSensorError.Name = "TextBoxSensorError"
        Me.TextBoxSensorError.ReadOnly = True
        Me.TextBoxSensorError.Size = New System.Drawing.Size(232, 22)
        Me.TextBoxSensorError.TabIndex = 481
        Me.TextBoxSensorError.Text = "Loop Signal in mA "
        '
        'LabelNumber10
        '
        Me.LabelNumber10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber10.Location = New System.Drawing.Point(487, 270)
        Me.LabelNumber10.Name = "LabelNumber10"
        Me.LabelNumber10.Size = New System.Drawing.Size(29, 20)
        Me.LabelNumber10.TabIndex = 480
        Me.LabelNumber10.Text = "10"
        Me.LabelNumber10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(6, 420)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(464, 20)
        Me.Label45.TabIndex = 479
        Me.Label45.Text = "Select Relay State then enter Message Number for ""on"" ""off"" States"
        '
        'LabelNumber11
        '
        Me.LabelNumber11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber11.Location = New System.Drawing.Point(495, 298)
        Me.LabelNumber11.Name = "LabelNumber11"
        Me.LabelNumber11.Size = New System.Drawing.Size(22, 20)
        Me.LabelNumber11.TabIndex = 478
        Me.LabelNumber11.Text = "11"
        Me.LabelNumber11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelNumber8
        '
        Me.LabelNumber8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber8.Location = New System.Drawing.Point(506, 217)
        Me.LabelNumber8.Name = "LabelNumber8"
        Me.LabelNumber8.Size = New System.Drawing.Size(10, 20)
        Me.LabelNumber8.TabIndex = 476
        Me.LabelNumber8.Text = "8"
        Me.LabelNumber8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxrelaymessage_off_A
        '
        Me.ComboBoxrelaymessage_off_A.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_off_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrelaymessage_off_A.FormattingEnabled = True
        Me.ComboBoxrelaymessage_off_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxrelaymessage_off_A.Location = New System.Drawing.Point(691, 420)
        Me.ComboBoxrelaymessage_off_A.Name = "ComboBoxrelaymessage_off_A"
        Me.ComboBoxrelaymessage_off_A.Size = New System.Drawing.Size(48, 24)
        Me.ComboBoxrelaymessage_off_A.TabIndex = 475
        '
        'ComboBoxrelaymessage_on_A
        '
        Me.ComboBoxrelaymessage_on_A.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_on_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrelaymessage_on_A.FormattingEnabled = True
        Me.ComboBoxrelaymessage_on_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", ""})
        Me.ComboBoxrelaymessage_on_A.Location = New System.Drawing.Point(568, 420)
        Me.ComboBoxrelaymessage_on_A.Name = "ComboBoxrelaymessage_on_A"
        Me.ComboBoxrelaymessage_on_A.Size = New System.Drawing.Size(48, 24)
        Me.ComboBoxrelaymessage_on_A.TabIndex = 474
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(622, 424)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(63, 20)
        Me.Label76.TabIndex = 473
        Me.Label76.Text = "Off Msg No"
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Location = New System.Drawing.Point(489, 424)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(64, 20)
        Me.Label75.TabIndex = 472
        Me.Label75.Text = "On Msg No"
        '
        'TextBoxmessage6
        '
        Me.TextBoxmessage6.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage6.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage6.Location = New System.Drawing.Point(523, 193)
        Me.TextBoxmessage6.MaxLength = 32
        Me.TextBoxmessage6.Name = "TextBoxmessage6"
        Me.TextBoxmessage6.Size = New System.Drawing.Size(232, 20)
        Me.TextBoxmessage6.TabIndex = 471
        '
        'LabelNumber7
        '
        Me.LabelNumber7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber7.Location = New System.Drawing.Point(490, 192)
        Me.LabelNumber7.Name = "LabelNumber7"
        Me.LabelNumber7.Size = New System.Drawing.Size(26, 20)
        Me.LabelNumber7.TabIndex = 470
        Me.LabelNumber7.Text = "7"
        Me.LabelNumber7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage5
        '
        Me.TextBoxmessage5.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage5.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage5.Location = New System.Drawing.Point(523, 173)
        Me.TextBoxmessage5.MaxLength = 32
        Me.TextBoxmessage5.Name = "TextBoxmessage5"
        Me.TextBoxmessage5.Size = New System.Drawing.Size(232, 20)
        Me.TextBoxmessage5.TabIndex = 469
        '
        'LabelNumber6
        '
        Me.LabelNumber6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber6.Location = New System.Drawing.Point(490, 171)
        Me.LabelNumber6.Name = "LabelNumber6"
        Me.LabelNumber6.Size = New System.Drawing.Size(26, 20)
        Me.LabelNumber6.TabIndex = 468
        Me.LabelNumber6.Text = "6"
        Me.LabelNumber6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage4
        '
        Me.TextBoxmessage4.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage4.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage4.Location = New System.Drawing.Point(523, 153)
        Me.TextBoxmessage4.MaxLength = 32
        Me.TextBoxmessage4.Name = "TextBoxmessage4"
        Me.TextBoxmessage4.Size = New System.Drawing.Size(232, 20)
        Me.TextBoxmessage4.TabIndex = 467
        '
        'LabelNumber5
        '
        Me.LabelNumber5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber5.Location = New System.Drawing.Point(490, 151)
        Me.LabelNumber5.Name = "LabelNumber5"
        Me.LabelNumber5.Size = New System.Drawing.Size(26, 20)
        Me.LabelNumber5.TabIndex = 466
        Me.LabelNumber5.Text = "5"
        Me.LabelNumber5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage3
        '
        Me.TextBoxmessage3.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage3.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage3.Location = New System.Drawing.Point(523, 133)
        Me.TextBoxmessage3.MaxLength = 32
        Me.TextBoxmessage3.Name = "TextBoxmessage3"
        Me.TextBoxmessage3.Size = New System.Drawing.Size(232, 20)
        Me.TextBoxmessage3.TabIndex = 465
        '
        'LabelNumber4
        '
        Me.LabelNumber4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber4.Location = New System.Drawing.Point(490, 131)
        Me.LabelNumber4.Name = "LabelNumber4"
        Me.LabelNumber4.Size = New System.Drawing.Size(26, 20)
        Me.LabelNumber4.TabIndex = 464
        Me.LabelNumber4.Text = "4"
        Me.LabelNumber4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage2
        '
        Me.TextBoxmessage2.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage2.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage2.Location = New System.Drawing.Point(523, 113)
        Me.TextBoxmessage2.MaxLength = 32
        Me.TextBoxmessage2.Name = "TextBoxmessage2"
        Me.TextBoxmessage2.Size = New System.Drawing.Size(232, 20)
        Me.TextBoxmessage2.TabIndex = 463
        '
        'LabelNumber3
        '
        Me.LabelNumber3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber3.Location = New System.Drawing.Point(491, 111)
        Me.LabelNumber3.Name = "LabelNumber3"
        Me.LabelNumber3.Size = New System.Drawing.Size(26, 20)
        Me.LabelNumber3.TabIndex = 462
        Me.LabelNumber3.Text = "3"
        Me.LabelNumber3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage1
        '
        Me.TextBoxmessage1.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage1.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage1.Location = New System.Drawing.Point(523, 93)
        Me.TextBoxmessage1.MaxLength = 32
        Me.TextBoxmessage1.Name = "TextBoxmessage1"
        Me.TextBoxmessage1.Size = New System.Drawing.Size(232, 20)
        Me.TextBoxmessage1.TabIndex = 461
        '
        'LabelNumber1
        '
        Me.LabelNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber1.Location = New System.Drawing.Point(491, 73)
        Me.LabelNumber1.Name = "LabelNumber1"
        Me.LabelNumber1.Size = New System.Drawing.Size(26, 20)
        Me.LabelNumber1.TabIndex = 458
        Me.LabelNumber1.Text = "1"
        Me.LabelNumber1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumber2
        '
        Me.LabelNumber2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber2.Location = New System.Drawing.Point(490, 91)
        Me.LabelNumber2.Name = "LabelNumber2"
        Me.LabelNumber2.Size = New System.Drawing.Size(26, 20)
        Me.LabelNumber2.TabIndex = 460
        Me.LabelNumber2.Text = "2"
        Me.LabelNumber2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage0
        '
        Me.TextBoxmessage0.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage0.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage0.Location = New System.Drawing.Point(523, 73)
        Me.TextBoxmessage0.MaxLength = 32
        Me.TextBoxmessage0.Name = "TextBoxmessage0"
        Me.TextBoxmessage0.Size = New System.Drawing.Size(232, 20)
        Me.TextBoxmessage0.TabIndex = 459
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Controls.Add(Me.Panel8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(854, 458)
        Me.TabPage1.TabIndex = 6
        Me.TabPage1.Text = "Other Device Options"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.SetPassKeyButton)
        Me.Panel5.Controls.Add(Me.ReadID)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.NumericUpDownPassword4)
        Me.Panel5.Controls.Add(Me.NumericUpDownPassword3)
        Me.Panel5.Controls.Add(Me.NumericUpDownPassword2)
        Me.Panel5.Controls.Add(Me.NumericUpDownPassword1)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.Label44)
        Me.Panel5.Location = New System.Drawing.Point(20, 153)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(808, 92)
        Me.Panel5.TabIndex = 423
        '
        'SetPassKeyButton
        '
        Me.SetPassKeyButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetPassKeyButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPassKeyButton.Location = New System.Drawing.Point(450, 26)
        Me.SetPassKeyButton.Name = "SetPassKeyButton"
        Me.SetPassKeyButton.Size = New System.Drawing.Size(113, 50)
        Me.SetPassKeyButton.TabIndex = 420
        Me.SetPassKeyButton.Text = "Set Passkey"
        Me.SetPassKeyButton.UseVisualStyleBackColor = False
        '
        'ReadID
        '
        Me.ReadID.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadID.Location = New System.Drawing.Point(572, 26)
        Me.ReadID.Name = "ReadID"
        Me.ReadID.Size = New System.Drawing.Size(113, 50)
        Me.ReadID.TabIndex = 419
        Me.ReadID.Text = "Read Passkey"
        Me.ReadID.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(234, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(192, 27)
        Me.Label21.TabIndex = 418
        Me.Label21.Text = "(0-0-0-0) will Disable Passkey"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDownPassword4
        '
        Me.NumericUpDownPassword4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownPassword4.Location = New System.Drawing.Point(384, 43)
        Me.NumericUpDownPassword4.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDownPassword4.Name = "NumericUpDownPassword4"
        Me.NumericUpDownPassword4.Size = New System.Drawing.Size(32, 29)
        Me.NumericUpDownPassword4.TabIndex = 417
        '
        'NumericUpDownPassword3
        '
        Me.NumericUpDownPassword3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownPassword3.Location = New System.Drawing.Point(346, 43)
        Me.NumericUpDownPassword3.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDownPassword3.Name = "NumericUpDownPassword3"
        Me.NumericUpDownPassword3.Size = New System.Drawing.Size(32, 29)
        Me.NumericUpDownPassword3.TabIndex = 416
        '
        'NumericUpDownPassword2
        '
        Me.NumericUpDownPassword2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownPassword2.Location = New System.Drawing.Point(308, 43)
        Me.NumericUpDownPassword2.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDownPassword2.Name = "NumericUpDownPassword2"
        Me.NumericUpDownPassword2.Size = New System.Drawing.Size(32, 29)
        Me.NumericUpDownPassword2.TabIndex = 415
        '
        'NumericUpDownPassword1
        '
        Me.NumericUpDownPassword1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownPassword1.Location = New System.Drawing.Point(270, 43)
        Me.NumericUpDownPassword1.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDownPassword1.Name = "NumericUpDownPassword1"
        Me.NumericUpDownPassword1.Size = New System.Drawing.Size(32, 29)
        Me.NumericUpDownPassword1.TabIndex = 201
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(3, 2)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(172, 24)
        Me.Label23.TabIndex = 414
        Me.Label23.Text = "Android Passkey:"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(132, 49)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(132, 22)
        Me.Label44.TabIndex = 412
        Me.Label44.Text = "4 Number Key:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.SetTagContactButton)
        Me.Panel6.Controls.Add(Me.ReadTagButton)
        Me.Panel6.Controls.Add(Me.Tag_No)
        Me.Panel6.Controls.Add(Me.Contact)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Controls.Add(Me.Label33)
        Me.Panel6.Controls.Add(Me.Label34)
        Me.Panel6.Location = New System.Drawing.Point(20, 25)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(808, 116)
        Me.Panel6.TabIndex = 422
        '
        'SetTagContactButton
        '
        Me.SetTagContactButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetTagContactButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetTagContactButton.Location = New System.Drawing.Point(481, 43)
        Me.SetTagContactButton.Name = "SetTagContactButton"
        Me.SetTagContactButton.Size = New System.Drawing.Size(113, 59)
        Me.SetTagContactButton.TabIndex = 420
        Me.SetTagContactButton.Text = "Set Tag And Contact"
        Me.SetTagContactButton.UseVisualStyleBackColor = False
        '
        'ReadTagButton
        '
        Me.ReadTagButton.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadTagButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadTagButton.Location = New System.Drawing.Point(603, 43)
        Me.ReadTagButton.Name = "ReadTagButton"
        Me.ReadTagButton.Size = New System.Drawing.Size(113, 59)
        Me.ReadTagButton.TabIndex = 419
        Me.ReadTagButton.Text = "Read Tag And Contact"
        Me.ReadTagButton.UseVisualStyleBackColor = False
    End Sub

End Class
