Partial Class DM670PM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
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
        Me.CheckBoxAlert1.Location = New System.Drawing.Point(264, 52)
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
        Me.lblRange6.Location = New System.Drawing.Point(104, 243)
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
        Me.ComboBoxMsgB1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgB1.Location = New System.Drawing.Point(385, 47)
        Me.ComboBoxMsgB1.Name = "ComboBoxMsgB1"
        Me.ComboBoxMsgB1.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB1.TabIndex = 303
        '
        'ComboBoxMsgB0
        '
        Me.ComboBoxMsgB0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB0.FormattingEnabled = True
        Me.ComboBoxMsgB0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgB0.Location = New System.Drawing.Point(385, 8)
        Me.ComboBoxMsgB0.MaxLength = 1000
        Me.ComboBoxMsgB0.Name = "ComboBoxMsgB0"
        Me.ComboBoxMsgB0.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB0.TabIndex = 304
        '
        'LabelCopyRange6
        '
        Me.LabelCopyRange6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange6.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange6.Location = New System.Drawing.Point(132, 242)
        Me.LabelCopyRange6.Name = "LabelCopyRange6"
        Me.LabelCopyRange6.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange6.TabIndex = 330
        Me.LabelCopyRange6.Text = "0.000"
        Me.LabelCopyRange6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMsgBHeader
        '
        Me.LabelMsgBHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMsgBHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgBHeader.Location = New System.Drawing.Point(405, 80)
        Me.LabelMsgBHeader.Name = "LabelMsgBHeader"
        Me.LabelMsgBHeader.Size = New System.Drawing.Size(65, 20)
        Me.LabelMsgBHeader.TabIndex = 540
        Me.LabelMsgBHeader.Text = "Msg B"
        Me.LabelMsgBHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMsgAHeader
        '
        Me.LabelMsgAHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMsgAHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgAHeader.Location = New System.Drawing.Point(341, 80)
        Me.LabelMsgAHeader.Name = "LabelMsgAHeader"
        Me.LabelMsgAHeader.Size = New System.Drawing.Size(58, 20)
        Me.LabelMsgAHeader.TabIndex = 539
        Me.LabelMsgAHeader.Text = "Msg A"
        Me.LabelMsgAHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelAlertHeader
        '
        Me.LabelAlertHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelAlertHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlertHeader.Location = New System.Drawing.Point(245, 80)
        Me.LabelAlertHeader.Name = "LabelAlertHeader"
        Me.LabelAlertHeader.Size = New System.Drawing.Size(103, 20)
        Me.LabelAlertHeader.TabIndex = 538
        Me.LabelAlertHeader.Text = "Alert (LED)"
        Me.LabelAlertHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelRangeHeader
        '
        Me.LabelRangeHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelRangeHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRangeHeader.ForeColor = System.Drawing.Color.Blue
        Me.LabelRangeHeader.Location = New System.Drawing.Point(23, 80)
        Me.LabelRangeHeader.Name = "LabelRangeHeader"
        Me.LabelRangeHeader.Size = New System.Drawing.Size(226, 20)
        Me.LabelRangeHeader.TabIndex = 537
        Me.LabelRangeHeader.Text = "Range "
        '
        'AdvancedModeCheckBox
        '
        Me.AdvancedModeCheckBox.AutoSize = True
        Me.AdvancedModeCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AdvancedModeCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvancedModeCheckBox.Location = New System.Drawing.Point(23, 8)
        Me.AdvancedModeCheckBox.Name = "AdvancedModeCheckBox"
        Me.AdvancedModeCheckBox.Size = New System.Drawing.Size(308, 24)
        Me.AdvancedModeCheckBox.TabIndex = 536
        Me.AdvancedModeCheckBox.Text = "Enable Advanced Messaging Mode"
        Me.AdvancedModeCheckBox.UseVisualStyleBackColor = True
        '
        'LabelDisplayMenu
        '
        Me.LabelDisplayMenu.BackColor = System.Drawing.Color.Transparent
        Me.LabelDisplayMenu.Enabled = False
        Me.LabelDisplayMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDisplayMenu.Location = New System.Drawing.Point(23, 56)
        Me.LabelDisplayMenu.Name = "LabelDisplayMenu"
        Me.LabelDisplayMenu.Size = New System.Drawing.Size(453, 20)
        Me.LabelDisplayMenu.TabIndex = 535
        Me.LabelDisplayMenu.Text = "Display Menu (MsgA MsgB Displayed Alternatively)"
        '
        'ComboBoxrelaymessage_off_B
        '
        Me.ComboBoxrelaymessage_off_B.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_off_B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_off_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ComboBoxrelaymessage_off_B.FormattingEnabled = True
        Me.ComboBoxrelaymessage_off_B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.ComboBoxrelaymessage_off_B.Location = New System.Drawing.Point(818, 378)
        Me.ComboBoxrelaymessage_off_B.Name = "ComboBoxrelaymessage_off_B"
        Me.ComboBoxrelaymessage_off_B.Size = New System.Drawing.Size(52, 21)
        Me.ComboBoxrelaymessage_off_B.TabIndex = 499
        '
        'ComboBoxrelaymessage_on_B
        '
        Me.ComboBoxrelaymessage_on_B.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_on_B.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_on_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ComboBoxrelaymessage_on_B.FormattingEnabled = True
        Me.ComboBoxrelaymessage_on_B.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.ComboBoxrelaymessage_on_B.Location = New System.Drawing.Point(708, 378)
        Me.ComboBoxrelaymessage_on_B.Name = "ComboBoxrelaymessage_on_B"
        Me.ComboBoxrelaymessage_on_B.Size = New System.Drawing.Size(52, 21)
        Me.ComboBoxrelaymessage_on_B.TabIndex = 498
        '
        'labelMessage12Off
        '
        Me.labelMessage12Off.BackColor = System.Drawing.Color.Transparent
        Me.labelMessage12Off.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMessage12Off.ForeColor = System.Drawing.Color.Black
        Me.labelMessage12Off.Location = New System.Drawing.Point(813, 361)
        Me.labelMessage12Off.Name = "labelMessage12Off"
        Me.labelMessage12Off.Size = New System.Drawing.Size(67, 20)
        Me.labelMessage12Off.TabIndex = 501
        Me.labelMessage12Off.Text = "Off Msg No:"
        '
        'labelMessage12On
        '
        Me.labelMessage12On.BackColor = System.Drawing.Color.Transparent
        Me.labelMessage12On.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMessage12On.ForeColor = System.Drawing.Color.Black
        Me.labelMessage12On.Location = New System.Drawing.Point(705, 361)
        Me.labelMessage12On.Name = "labelMessage12On"
        Me.labelMessage12On.Size = New System.Drawing.Size(68, 20)
        Me.labelMessage12On.TabIndex = 500
        Me.labelMessage12On.Text = "On Msg No:"
        '
        'ComboBoxrelaymessage_off_A
        '
        Me.ComboBoxrelaymessage_off_A.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_off_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_off_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrelaymessage_off_A.FormattingEnabled = True
        Me.ComboBoxrelaymessage_off_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxrelaymessage_off_A.Location = New System.Drawing.Point(818, 327)
        Me.ComboBoxrelaymessage_off_A.Name = "ComboBoxrelaymessage_off_A"
        Me.ComboBoxrelaymessage_off_A.Size = New System.Drawing.Size(52, 21)
        Me.ComboBoxrelaymessage_off_A.TabIndex = 483
        '
        'ComboBoxrelaymessage_on_A
        '
        Me.ComboBoxrelaymessage_on_A.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_on_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_on_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrelaymessage_on_A.FormattingEnabled = True
        Me.ComboBoxrelaymessage_on_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", ""})
        Me.ComboBoxrelaymessage_on_A.Location = New System.Drawing.Point(708, 327)
        Me.ComboBoxrelaymessage_on_A.Name = "ComboBoxrelaymessage_on_A"
        Me.ComboBoxrelaymessage_on_A.Size = New System.Drawing.Size(52, 21)
        Me.ComboBoxrelaymessage_on_A.TabIndex = 482
        '
        'labelMessage11Off
        '
        Me.labelMessage11Off.BackColor = System.Drawing.Color.Transparent
        Me.labelMessage11Off.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMessage11Off.ForeColor = System.Drawing.Color.Black
        Me.labelMessage11Off.Location = New System.Drawing.Point(813, 310)
        Me.labelMessage11Off.Name = "labelMessage11Off"
        Me.labelMessage11Off.Size = New System.Drawing.Size(67, 17)
        Me.labelMessage11Off.TabIndex = 481
        Me.labelMessage11Off.Text = "Off Msg No:"
        '
        'labelMessage11On
        '
        Me.labelMessage11On.BackColor = System.Drawing.Color.Transparent
        Me.labelMessage11On.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMessage11On.ForeColor = System.Drawing.Color.Black
        Me.labelMessage11On.Location = New System.Drawing.Point(705, 310)
        Me.labelMessage11On.Name = "labelMessage11On"
        Me.labelMessage11On.Size = New System.Drawing.Size(68, 17)
        Me.labelMessage11On.TabIndex = 480
        Me.labelMessage11On.Text = "On Msg No:"
        '
        'lblRelayBMessage
        '
        Me.lblRelayBMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblRelayBMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRelayBMessage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblRelayBMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelayBMessage.Location = New System.Drawing.Point(560, 357)
        Me.lblRelayBMessage.Name = "lblRelayBMessage"
        Me.lblRelayBMessage.Size = New System.Drawing.Size(369, 47)
        Me.lblRelayBMessage.TabIndex = 534
        Me.lblRelayBMessage.Text = "Relay 2 Message"
        Me.lblRelayBMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRelayMessage
        '
        Me.lblRelayMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblRelayMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRelayMessage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblRelayMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelayMessage.Location = New System.Drawing.Point(560, 306)
        Me.lblRelayMessage.Name = "lblRelayMessage"
        Me.lblRelayMessage.Size = New System.Drawing.Size(369, 47)
        Me.lblRelayMessage.TabIndex = 532
        Me.lblRelayMessage.Text = "Relay 1 Message"
        Me.lblRelayMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelNumber11
        '
        Me.LabelNumber11.AutoSize = True
        Me.LabelNumber11.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber11.Location = New System.Drawing.Point(530, 374)
        Me.LabelNumber11.Name = "LabelNumber11"
        Me.LabelNumber11.Size = New System.Drawing.Size(21, 13)
        Me.LabelNumber11.TabIndex = 531
        Me.LabelNumber11.Text = "11"
        Me.LabelNumber11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumber10
        '
        Me.LabelNumber10.AutoSize = True
        Me.LabelNumber10.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber10.Location = New System.Drawing.Point(530, 321)
        Me.LabelNumber10.Name = "LabelNumber10"
        Me.LabelNumber10.Size = New System.Drawing.Size(21, 13)
        Me.LabelNumber10.TabIndex = 495
        Me.LabelNumber10.Text = "10"
        Me.LabelNumber10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxSensorError
        '
        Me.TextBoxSensorError.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxSensorError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSensorError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSensorError.ForeColor = System.Drawing.Color.Black
        Me.TextBoxSensorError.Location = New System.Drawing.Point(560, 253)
        Me.TextBoxSensorError.MaxLength = 32
        Me.TextBoxSensorError.Name = "TextBoxSensorError"
        Me.TextBoxSensorError.ReadOnly = True
        Me.TextBoxSensorError.Size = New System.Drawing.Size(369, 22)
        Me.TextBoxSensorError.TabIndex = 494
        Me.TextBoxSensorError.Text = "Signal Error"
        '
        'TextBoxMsgDisplay
        '
        Me.TextBoxMsgDisplay.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxMsgDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMsgDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxMsgDisplay.ForeColor = System.Drawing.Color.Black
        Me.TextBoxMsgDisplay.Location = New System.Drawing.Point(560, 59)
        Me.TextBoxMsgDisplay.MaxLength = 32
        Me.TextBoxMsgDisplay.Name = "TextBoxMsgDisplay"
        Me.TextBoxMsgDisplay.ReadOnly = True
        Me.TextBoxMsgDisplay.Size = New System.Drawing.Size(369, 22)
        Me.TextBoxMsgDisplay.TabIndex = 493
        Me.TextBoxMsgDisplay.Text = "Message Not Displayed"
        '
        'LabelNumber0
        '
        Me.LabelNumber0.AutoSize = True
        Me.LabelNumber0.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber0.Location = New System.Drawing.Point(537, 63)
        Me.LabelNumber0.Name = "LabelNumber0"
        Me.LabelNumber0.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumber0.TabIndex = 492
        Me.LabelNumber0.Text = "0"
        Me.LabelNumber0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelMessageHeader
        '
        Me.LabelMessageHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMessageHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMessageHeader.Location = New System.Drawing.Point(560, 35)
        Me.LabelMessageHeader.Name = "LabelMessageHeader"
        Me.LabelMessageHeader.Size = New System.Drawing.Size(369, 20)
        Me.LabelMessageHeader.TabIndex = 491
        Me.LabelMessageHeader.Text = "Message"
        Me.LabelMessageHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumberHeader
        '
        Me.LabelNumberHeader.AutoSize = True
        Me.LabelNumberHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumberHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumberHeader.Location = New System.Drawing.Point(530, 37)
        Me.LabelNumberHeader.Name = "LabelNumberHeader"
        Me.LabelNumberHeader.Size = New System.Drawing.Size(30, 18)
        Me.LabelNumberHeader.TabIndex = 490
        Me.LabelNumberHeader.Text = "No"
        Me.LabelNumberHeader.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxTimeDateNow
        '
        Me.TextBoxTimeDateNow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxTimeDateNow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTimeDateNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTimeDateNow.ForeColor = System.Drawing.Color.Black
        Me.TextBoxTimeDateNow.Location = New System.Drawing.Point(560, 281)
        Me.TextBoxTimeDateNow.MaxLength = 32
        Me.TextBoxTimeDateNow.Name = "TextBoxTimeDateNow"
        Me.TextBoxTimeDateNow.ReadOnly = True
        Me.TextBoxTimeDateNow.Size = New System.Drawing.Size(369, 22)
        Me.TextBoxTimeDateNow.TabIndex = 488
        Me.TextBoxTimeDateNow.Text = "Time Date Now"
        '
        'LabelNumber9
        '
        Me.LabelNumber9.AutoSize = True
        Me.LabelNumber9.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber9.Location = New System.Drawing.Point(537, 283)
        Me.LabelNumber9.Name = "LabelNumber9"
        Me.LabelNumber9.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumber9.TabIndex = 485
        Me.LabelNumber9.Text = "9"
        Me.LabelNumber9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumber8
        '
        Me.LabelNumber8.AutoSize = True
        Me.LabelNumber8.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber8.Location = New System.Drawing.Point(537, 257)
        Me.LabelNumber8.Name = "LabelNumber8"
        Me.LabelNumber8.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumber8.TabIndex = 484
        Me.LabelNumber8.Text = "8"
        Me.LabelNumber8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage6
        '
        Me.TextBoxmessage6.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage6.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage6.Location = New System.Drawing.Point(560, 229)
        Me.TextBoxmessage6.MaxLength = 32
        Me.TextBoxmessage6.Name = "TextBoxmessage6"
        Me.TextBoxmessage6.Size = New System.Drawing.Size(369, 20)
        Me.TextBoxmessage6.TabIndex = 479
        '
        'LabelNumber7
        '
        Me.LabelNumber7.AutoSize = True
        Me.LabelNumber7.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber7.Location = New System.Drawing.Point(537, 233)
        Me.LabelNumber7.Name = "LabelNumber7"
        Me.LabelNumber7.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumber7.TabIndex = 478
        Me.LabelNumber7.Text = "7"
        Me.LabelNumber7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage5
        '
        Me.TextBoxmessage5.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage5.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage5.Location = New System.Drawing.Point(560, 205)
        Me.TextBoxmessage5.MaxLength = 32
        Me.TextBoxmessage5.Name = "TextBoxmessage5"
        Me.TextBoxmessage5.Size = New System.Drawing.Size(369, 20)
        Me.TextBoxmessage5.TabIndex = 477
        '
        'LabelNumber6
        '
        Me.LabelNumber6.AutoSize = True
        Me.LabelNumber6.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber6.Location = New System.Drawing.Point(537, 207)
        Me.LabelNumber6.Name = "LabelNumber6"
        Me.LabelNumber6.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumber6.TabIndex = 476
        Me.LabelNumber6.Text = "6"
        Me.LabelNumber6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage4
        '
        Me.TextBoxmessage4.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage4.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage4.Location = New System.Drawing.Point(560, 181)
        Me.TextBoxmessage4.MaxLength = 32
        Me.TextBoxmessage4.Name = "TextBoxmessage4"
        Me.TextBoxmessage4.Size = New System.Drawing.Size(369, 20)
        Me.TextBoxmessage4.TabIndex = 475
        '
        'LabelNumber5
        '
        Me.LabelNumber5.AutoSize = True
        Me.LabelNumber5.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber5.Location = New System.Drawing.Point(537, 183)
        Me.LabelNumber5.Name = "LabelNumber5"
        Me.LabelNumber5.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumber5.TabIndex = 474
        Me.LabelNumber5.Text = "5"
        Me.LabelNumber5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage3
        '
        Me.TextBoxmessage3.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage3.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage3.Location = New System.Drawing.Point(560, 157)
        Me.TextBoxmessage3.MaxLength = 32
        Me.TextBoxmessage3.Name = "TextBoxmessage3"
        Me.TextBoxmessage3.Size = New System.Drawing.Size(369, 20)
        Me.TextBoxmessage3.TabIndex = 473
        '
        'LabelNumber4
        '
        Me.LabelNumber4.AutoSize = True
        Me.LabelNumber4.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber4.Location = New System.Drawing.Point(537, 159)
        Me.LabelNumber4.Name = "LabelNumber4"
        Me.LabelNumber4.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumber4.TabIndex = 472
        Me.LabelNumber4.Text = "4"
        Me.LabelNumber4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage2
        '
        Me.TextBoxmessage2.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage2.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage2.Location = New System.Drawing.Point(560, 133)
        Me.TextBoxmessage2.MaxLength = 32
        Me.TextBoxmessage2.Name = "TextBoxmessage2"
        Me.TextBoxmessage2.Size = New System.Drawing.Size(369, 20)
        Me.TextBoxmessage2.TabIndex = 471
        '
        'LabelNumber3
        '
        Me.LabelNumber3.AutoSize = True
        Me.LabelNumber3.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber3.Location = New System.Drawing.Point(537, 135)
        Me.LabelNumber3.Name = "LabelNumber3"
        Me.LabelNumber3.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumber3.TabIndex = 470
        Me.LabelNumber3.Text = "3"
        Me.LabelNumber3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage1
        '
        Me.TextBoxmessage1.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage1.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage1.Location = New System.Drawing.Point(560, 109)
        Me.TextBoxmessage1.MaxLength = 32
        Me.TextBoxmessage1.Name = "TextBoxmessage1"
        Me.TextBoxmessage1.Size = New System.Drawing.Size(369, 20)
        Me.TextBoxmessage1.TabIndex = 469
        '
        'LabelNumber1
        '
        Me.LabelNumber1.AutoSize = True
        Me.LabelNumber1.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber1.Location = New System.Drawing.Point(537, 87)
        Me.LabelNumber1.Name = "LabelNumber1"
        Me.LabelNumber1.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumber1.TabIndex = 466
        Me.LabelNumber1.Text = "1"
        Me.LabelNumber1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumber2
        '
        Me.LabelNumber2.AutoSize = True
        Me.LabelNumber2.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber2.Location = New System.Drawing.Point(537, 111)
        Me.LabelNumber2.Name = "LabelNumber2"
        Me.LabelNumber2.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumber2.TabIndex = 468
        Me.LabelNumber2.Text = "2"
        Me.LabelNumber2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxmessage0
        '
        Me.TextBoxmessage0.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage0.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage0.Location = New System.Drawing.Point(560, 85)
        Me.TextBoxmessage0.MaxLength = 32
        Me.TextBoxmessage0.Name = "TextBoxmessage0"
        Me.TextBoxmessage0.Size = New System.Drawing.Size(369, 20)
        Me.TextBoxmessage0.TabIndex = 467
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.pnlLatLong)
        Me.TabPage2.Controls.Add(Me.PanelAndroidPasskey)
        Me.TabPage2.Controls.Add(Me.PanelTagContact)
        Me.TabPage2.Controls.Add(Me.PanelMinMax)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(942, 460)
        Me.TabPage2.TabIndex = 8
        Me.TabPage2.Text = "Other Device Options"
        '
        'pnlLatLong
        '
        Me.pnlLatLong.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlLatLong.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLatLong.Controls.Add(Me.Label26)
        Me.pnlLatLong.Controls.Add(Me.LinkLabelViewOnMaps)
        Me.pnlLatLong.Controls.Add(Me.LinkLabelLongLatSite)
        Me.pnlLatLong.Controls.Add(Me.Label30)
        Me.pnlLatLong.Controls.Add(Me.Label31)
        Me.pnlLatLong.Controls.Add(Me.ButtonWriteCoordianates)
        Me.pnlLatLong.Controls.Add(Me.ButtonGetCoordianates)
        Me.pnlLatLong.Controls.Add(Me.TextBoxLongitude)
        Me.pnlLatLong.Controls.Add(Me.TextBoxLatitude)
        Me.pnlLatLong.Location = New System.Drawing.Point(11, 320)
        Me.pnlLatLong.Name = "pnlLatLong"
        Me.pnlLatLong.Size = New System.Drawing.Size(907, 133)
        Me.pnlLatLong.TabIndex = 424
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(3, 5)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(264, 24)
        Me.Label26.TabIndex = 435
        Me.Label26.Text = "Assigned Device Location :"
        '
        'LinkLabelViewOnMaps
        '
        Me.LinkLabelViewOnMaps.AutoSize = True
        Me.LinkLabelViewOnMaps.Location = New System.Drawing.Point(504, 104)
        Me.LinkLabelViewOnMaps.Name = "LinkLabelViewOnMaps"
        Me.LinkLabelViewOnMaps.Size = New System.Drawing.Size(320, 16)
        Me.LinkLabelViewOnMaps.TabIndex = 434
        Me.LinkLabelViewOnMaps.TabStop = True
        Me.LinkLabelViewOnMaps.Text = "View latitude and longitude location on Google Maps"
        Me.LinkLabelViewOnMaps.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LinkLabelLongLatSite
        '
        Me.LinkLabelLongLatSite.AutoSize = True
        Me.LinkLabelLongLatSite.Location = New System.Drawing.Point(218, 104)
        Me.LinkLabelLongLatSite.Name = "LinkLabelLongLatSite"
        Me.LinkLabelLongLatSite.Size = New System.Drawing.Size(233, 16)
        Me.LinkLabelLongLatSite.TabIndex = 433
        Me.LinkLabelLongLatSite.TabStop = True
        Me.LinkLabelLongLatSite.Text = "Click here to get latitude and longitude"
        Me.LinkLabelLongLatSite.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(17, 73)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(222, 20)
        Me.Label30.TabIndex = 432
        Me.Label30.Text = "Longitude :"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(16, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(222, 20)
        Me.Label31.TabIndex = 431
        Me.Label31.Text = "Latitude :"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonWriteCoordianates
        '
        Me.ButtonWriteCoordianates.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonWriteCoordianates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonWriteCoordianates.Location = New System.Drawing.Point(683, 71)
        Me.ButtonWriteCoordianates.Name = "ButtonWriteCoordianates"
        Me.ButtonWriteCoordianates.Size = New System.Drawing.Size(208, 26)
        Me.ButtonWriteCoordianates.TabIndex = 430
        Me.ButtonWriteCoordianates.Text = "Set Coordianates"
        Me.ButtonWriteCoordianates.UseVisualStyleBackColor = False
        '
        'ButtonGetCoordianates
        '
        Me.ButtonGetCoordianates.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonGetCoordianates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGetCoordianates.Location = New System.Drawing.Point(683, 30)
        Me.ButtonGetCoordianates.Name = "ButtonGetCoordianates"
        Me.ButtonGetCoordianates.Size = New System.Drawing.Size(208, 26)
        Me.ButtonGetCoordianates.TabIndex = 429
        Me.ButtonGetCoordianates.Text = "Read Coordianates"
        Me.ButtonGetCoordianates.UseVisualStyleBackColor = False
        '
        'TextBoxLongitude
        '
        Me.TextBoxLongitude.Location = New System.Drawing.Point(244, 73)
        Me.TextBoxLongitude.Name = "TextBoxLongitude"
        Me.TextBoxLongitude.Size = New System.Drawing.Size(433, 22)
        Me.TextBoxLongitude.TabIndex = 428
        Me.TextBoxLongitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxLatitude
        '
        Me.TextBoxLatitude.Location = New System.Drawing.Point(244, 32)
        Me.TextBoxLatitude.Name = "TextBoxLatitude"
        Me.TextBoxLatitude.Size = New System.Drawing.Size(433, 22)
        Me.TextBoxLatitude.TabIndex = 427
        Me.TextBoxLatitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelAndroidPasskey
        '
        Me.PanelAndroidPasskey.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.PanelAndroidPasskey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAndroidPasskey.Controls.Add(Me.SetPassKeyButton)
        Me.PanelAndroidPasskey.Controls.Add(Me.ReadID)
        Me.PanelAndroidPasskey.Controls.Add(Me.Label16)
        Me.PanelAndroidPasskey.Controls.Add(Me.NumericUpDownPassword4)
        Me.PanelAndroidPasskey.Controls.Add(Me.NumericUpDownPassword3)
        Me.PanelAndroidPasskey.Controls.Add(Me.NumericUpDownPassword2)
        Me.PanelAndroidPasskey.Controls.Add(Me.NumericUpDownPassword1)
        Me.PanelAndroidPasskey.Controls.Add(Me.Label6)
        Me.PanelAndroidPasskey.Controls.Add(Me.Label2)
        Me.PanelAndroidPasskey.Location = New System.Drawing.Point(11, 119)
        Me.PanelAndroidPasskey.Name = "PanelAndroidPasskey"
        Me.PanelAndroidPasskey.Size = New System.Drawing.Size(907, 92)
        Me.PanelAndroidPasskey.TabIndex = 423
        '
        'SetPassKeyButton
        '
        Me.SetPassKeyButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetPassKeyButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPassKeyButton.Location = New System.Drawing.Point(760, 13)
        Me.SetPassKeyButton.Name = "SetPassKeyButton"
        Me.SetPassKeyButton.Size = New System.Drawing.Size(113, 58)
        Me.SetPassKeyButton.TabIndex = 420
        Me.SetPassKeyButton.Text = "Set Passkey"
        Me.SetPassKeyButton.UseVisualStyleBackColor = False
        '
        'ReadID
        '
        Me.ReadID.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadID.Location = New System.Drawing.Point(626, 12)
        Me.ReadID.Name = "ReadID"
        Me.ReadID.Size = New System.Drawing.Size(113, 59)
        Me.ReadID.TabIndex = 419
        Me.ReadID.Text = "Read Passkey"
        Me.ReadID.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(405, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(192, 27)
        Me.Label16.TabIndex = 418
        Me.Label16.Text = "(0-0-0-0) will Disable Passkey"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDownPassword4
        '
        Me.NumericUpDownPassword4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownPassword4.Location = New System.Drawing.Point(555, 43)
        Me.NumericUpDownPassword4.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDownPassword4.Name = "NumericUpDownPassword4"
        Me.NumericUpDownPassword4.Size = New System.Drawing.Size(32, 29)
        Me.NumericUpDownPassword4.TabIndex = 417
        '
        'NumericUpDownPassword3
        '
        Me.NumericUpDownPassword3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownPassword3.Location = New System.Drawing.Point(517, 43)
        Me.NumericUpDownPassword3.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDownPassword3.Name = "NumericUpDownPassword3"
        Me.NumericUpDownPassword3.Size = New System.Drawing.Size(32, 29)
        Me.NumericUpDownPassword3.TabIndex = 416
        '
        'NumericUpDownPassword2
        '
        Me.NumericUpDownPassword2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownPassword2.Location = New System.Drawing.Point(479, 43)
        Me.NumericUpDownPassword2.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDownPassword2.Name = "NumericUpDownPassword2"
        Me.NumericUpDownPassword2.Size = New System.Drawing.Size(32, 29)
        Me.NumericUpDownPassword2.TabIndex = 415
        '
        'NumericUpDownPassword1
        '
        Me.NumericUpDownPassword1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownPassword1.Location = New System.Drawing.Point(441, 43)
        Me.NumericUpDownPassword1.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDownPassword1.Name = "NumericUpDownPassword1"
        Me.NumericUpDownPassword1.Size = New System.Drawing.Size(32, 29)
        Me.NumericUpDownPassword1.TabIndex = 201
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(3, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(178, 24)
        Me.Label6.TabIndex = 414
        Me.Label6.Text = "Android Passkey :"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(303, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 22)
        Me.Label2.TabIndex = 412
        Me.Label2.Text = "4 Number Key :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelTagContact
        '
        Me.PanelTagContact.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.PanelTagContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTagContact.Controls.Add(Me.SetTagContactButton)
        Me.PanelTagContact.Controls.Add(Me.ReadTagButton)
        Me.PanelTagContact.Controls.Add(Me.Tag_No)
        Me.PanelTagContact.Controls.Add(Me.Contact)
        Me.PanelTagContact.Controls.Add(Me.Label15)
        Me.PanelTagContact.Controls.Add(Me.Label9)
        Me.PanelTagContact.Controls.Add(Me.Label3)
        Me.PanelTagContact.Location = New System.Drawing.Point(11, 11)
        Me.PanelTagContact.Name = "PanelTagContact"
        Me.PanelTagContact.Size = New System.Drawing.Size(907, 99)
        Me.PanelTagContact.TabIndex = 422
        '
        'SetTagContactButton
        '
        Me.SetTagContactButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetTagContactButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetTagContactButton.Location = New System.Drawing.Point(760, 26)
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
        Me.ReadTagButton.Location = New System.Drawing.Point(626, 26)
        Me.ReadTagButton.Name = "ReadTagButton"
        Me.ReadTagButton.Size = New System.Drawing.Size(113, 59)
        Me.ReadTagButton.TabIndex = 419
        Me.ReadTagButton.Text = "Read Tag And Contact"
        Me.ReadTagButton.UseVisualStyleBackColor = False
        '
        'Tag_No
        '
        Me.Tag_No.BackColor = System.Drawing.Color.AliceBlue
        Me.Tag_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tag_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tag_No.ForeColor = System.Drawing.Color.Blue
        Me.Tag_No.Location = New System.Drawing.Point(244, 26)
        Me.Tag_No.MaxLength = 24
        Me.Tag_No.Name = "Tag_No"
        Me.Tag_No.Size = New System.Drawing.Size(357, 22)
        Me.Tag_No.TabIndex = 417
        Me.Tag_No.Text = "Click ""Read"" to download"
        Me.Tag_No.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Contact
        '
        Me.Contact.BackColor = System.Drawing.Color.AliceBlue
        Me.Contact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact.ForeColor = System.Drawing.Color.Blue
    End Sub

End Class
