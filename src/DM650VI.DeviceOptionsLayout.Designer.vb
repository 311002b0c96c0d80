Partial Class DM650VI
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM650VI))
        Me.LabelNumber0.Location = New System.Drawing.Point(526, 51)
        Me.LabelNumber0.Name = "LabelNumber0"
        Me.LabelNumber0.Size = New System.Drawing.Size(28, 22)
        Me.LabelNumber0.TabIndex = 448
        Me.LabelNumber0.Text = "0"
        Me.LabelNumber0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMsgBHeader
        '
        Me.LabelMsgBHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMsgBHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgBHeader.Location = New System.Drawing.Point(404, 73)
        Me.LabelMsgBHeader.Name = "LabelMsgBHeader"
        Me.LabelMsgBHeader.Size = New System.Drawing.Size(63, 20)
        Me.LabelMsgBHeader.TabIndex = 467
        Me.LabelMsgBHeader.Text = "Msg B"
        Me.LabelMsgBHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMessageHeader
        '
        Me.LabelMessageHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMessageHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMessageHeader.Location = New System.Drawing.Point(555, 29)
        Me.LabelMessageHeader.Name = "LabelMessageHeader"
        Me.LabelMessageHeader.Size = New System.Drawing.Size(362, 20)
        Me.LabelMessageHeader.TabIndex = 447
        Me.LabelMessageHeader.Text = "Message"
        Me.LabelMessageHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMsgAHeader
        '
        Me.LabelMsgAHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMsgAHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgAHeader.Location = New System.Drawing.Point(341, 73)
        Me.LabelMsgAHeader.Name = "LabelMsgAHeader"
        Me.LabelMsgAHeader.Size = New System.Drawing.Size(58, 20)
        Me.LabelMsgAHeader.TabIndex = 466
        Me.LabelMsgAHeader.Text = "Msg A"
        Me.LabelMsgAHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumberHeader
        '
        Me.LabelNumberHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumberHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumberHeader.Location = New System.Drawing.Point(522, 29)
        Me.LabelNumberHeader.Name = "LabelNumberHeader"
        Me.LabelNumberHeader.Size = New System.Drawing.Size(37, 20)
        Me.LabelNumberHeader.TabIndex = 446
        Me.LabelNumberHeader.Text = "No"
        Me.LabelNumberHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelAlertHeader
        '
        Me.LabelAlertHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelAlertHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlertHeader.Location = New System.Drawing.Point(252, 72)
        Me.LabelAlertHeader.Name = "LabelAlertHeader"
        Me.LabelAlertHeader.Size = New System.Drawing.Size(90, 20)
        Me.LabelAlertHeader.TabIndex = 465
        Me.LabelAlertHeader.Text = "Alert (led)"
        Me.LabelAlertHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelRangeHeader
        '
        Me.LabelRangeHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelRangeHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRangeHeader.ForeColor = System.Drawing.Color.Blue
        Me.LabelRangeHeader.Location = New System.Drawing.Point(26, 73)
        Me.LabelRangeHeader.Name = "LabelRangeHeader"
        Me.LabelRangeHeader.Size = New System.Drawing.Size(223, 20)
        Me.LabelRangeHeader.TabIndex = 464
        Me.LabelRangeHeader.Text = "Range  °C"
        '
        'TextBoxTimeDateNow
        '
        Me.TextBoxTimeDateNow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxTimeDateNow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTimeDateNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTimeDateNow.ForeColor = System.Drawing.Color.Black
        Me.TextBoxTimeDateNow.Location = New System.Drawing.Point(555, 323)
        Me.TextBoxTimeDateNow.MaxLength = 32
        Me.TextBoxTimeDateNow.Name = "TextBoxTimeDateNow"
        Me.TextBoxTimeDateNow.ReadOnly = True
        Me.TextBoxTimeDateNow.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxTimeDateNow.TabIndex = 444
        Me.TextBoxTimeDateNow.Text = "Time Date Now"
        '
        'TextBoxSensorError
        '
        Me.TextBoxSensorError.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxSensorError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSensorError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSensorError.ForeColor = System.Drawing.Color.Black
        Me.TextBoxSensorError.Location = New System.Drawing.Point(555, 297)
        Me.TextBoxSensorError.MaxLength = 32
        Me.TextBoxSensorError.Name = "TextBoxSensorError"
        Me.TextBoxSensorError.ReadOnly = True
        Me.TextBoxSensorError.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxSensorError.TabIndex = 442
        Me.TextBoxSensorError.Text = "Loop Signal in mA "
        '
        'TextBoxmessage0
        '
        Me.TextBoxmessage0.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage0.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage0.Location = New System.Drawing.Point(555, 77)
        Me.TextBoxmessage0.MaxLength = 32
        Me.TextBoxmessage0.Name = "TextBoxmessage0"
        Me.TextBoxmessage0.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage0.TabIndex = 380
        '
        'LabelNumber10
        '
        Me.LabelNumber10.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber10.Location = New System.Drawing.Point(524, 297)
        Me.LabelNumber10.Name = "LabelNumber10"
        Me.LabelNumber10.Size = New System.Drawing.Size(33, 22)
        Me.LabelNumber10.TabIndex = 441
        Me.LabelNumber10.Text = "10"
        Me.LabelNumber10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber2
        '
        Me.LabelNumber2.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber2.Location = New System.Drawing.Point(525, 101)
        Me.LabelNumber2.Name = "LabelNumber2"
        Me.LabelNumber2.Size = New System.Drawing.Size(30, 20)
        Me.LabelNumber2.TabIndex = 382
        Me.LabelNumber2.Text = "2"
        Me.LabelNumber2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber1
        '
        Me.LabelNumber1.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber1.Location = New System.Drawing.Point(525, 77)
        Me.LabelNumber1.Name = "LabelNumber1"
        Me.LabelNumber1.Size = New System.Drawing.Size(30, 20)
        Me.LabelNumber1.TabIndex = 286
        Me.LabelNumber1.Text = "1"
        Me.LabelNumber1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber11
        '
        Me.LabelNumber11.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber11.Location = New System.Drawing.Point(528, 323)
        Me.LabelNumber11.Name = "LabelNumber11"
        Me.LabelNumber11.Size = New System.Drawing.Size(24, 22)
        Me.LabelNumber11.TabIndex = 439
        Me.LabelNumber11.Text = "11"
        Me.LabelNumber11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage1
        '
        Me.TextBoxmessage1.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage1.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage1.Location = New System.Drawing.Point(555, 101)
        Me.TextBoxmessage1.MaxLength = 32
        Me.TextBoxmessage1.Name = "TextBoxmessage1"
        Me.TextBoxmessage1.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage1.TabIndex = 383
        '
        'LabelNumber9
        '
        Me.LabelNumber9.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber9.Location = New System.Drawing.Point(534, 271)
        Me.LabelNumber9.Name = "LabelNumber9"
        Me.LabelNumber9.Size = New System.Drawing.Size(12, 22)
        Me.LabelNumber9.TabIndex = 438
        Me.LabelNumber9.Text = "9"
        Me.LabelNumber9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber3
        '
        Me.LabelNumber3.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber3.Location = New System.Drawing.Point(525, 125)
        Me.LabelNumber3.Name = "LabelNumber3"
        Me.LabelNumber3.Size = New System.Drawing.Size(30, 20)
        Me.LabelNumber3.TabIndex = 384
        Me.LabelNumber3.Text = "3"
        Me.LabelNumber3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber8
        '
        Me.LabelNumber8.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber8.Location = New System.Drawing.Point(533, 245)
        Me.LabelNumber8.Name = "LabelNumber8"
        Me.LabelNumber8.Size = New System.Drawing.Size(14, 22)
        Me.LabelNumber8.TabIndex = 437
        Me.LabelNumber8.Text = "8"
        Me.LabelNumber8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage2
        '
        Me.TextBoxmessage2.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage2.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage2.Location = New System.Drawing.Point(555, 125)
        Me.TextBoxmessage2.MaxLength = 32
        Me.TextBoxmessage2.Name = "TextBoxmessage2"
        Me.TextBoxmessage2.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage2.TabIndex = 385
        '
        'LabelNumber4
        '
        Me.LabelNumber4.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber4.Location = New System.Drawing.Point(525, 149)
        Me.LabelNumber4.Name = "LabelNumber4"
        Me.LabelNumber4.Size = New System.Drawing.Size(30, 20)
        Me.LabelNumber4.TabIndex = 386
        Me.LabelNumber4.Text = "4"
        Me.LabelNumber4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage3
        '
        Me.TextBoxmessage3.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage3.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage3.Location = New System.Drawing.Point(555, 149)
        Me.TextBoxmessage3.MaxLength = 32
        Me.TextBoxmessage3.Name = "TextBoxmessage3"
        Me.TextBoxmessage3.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage3.TabIndex = 387
        '
        'LabelNumber5
        '
        Me.LabelNumber5.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber5.Location = New System.Drawing.Point(525, 172)
        Me.LabelNumber5.Name = "LabelNumber5"
        Me.LabelNumber5.Size = New System.Drawing.Size(30, 21)
        Me.LabelNumber5.TabIndex = 388
        Me.LabelNumber5.Text = "5"
        Me.LabelNumber5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage4
        '
        Me.TextBoxmessage4.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage4.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage4.Location = New System.Drawing.Point(555, 173)
        Me.TextBoxmessage4.MaxLength = 32
        Me.TextBoxmessage4.Name = "TextBoxmessage4"
        Me.TextBoxmessage4.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage4.TabIndex = 389
        '
        'TextBoxmessage6
        '
        Me.TextBoxmessage6.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage6.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage6.Location = New System.Drawing.Point(555, 221)
        Me.TextBoxmessage6.MaxLength = 32
        Me.TextBoxmessage6.Name = "TextBoxmessage6"
        Me.TextBoxmessage6.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage6.TabIndex = 393
        '
        'LabelNumber6
        '
        Me.LabelNumber6.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber6.Location = New System.Drawing.Point(529, 197)
        Me.LabelNumber6.Name = "LabelNumber6"
        Me.LabelNumber6.Size = New System.Drawing.Size(23, 20)
        Me.LabelNumber6.TabIndex = 390
        Me.LabelNumber6.Text = "6"
        Me.LabelNumber6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber7
        '
        Me.LabelNumber7.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber7.Location = New System.Drawing.Point(525, 221)
        Me.LabelNumber7.Name = "LabelNumber7"
        Me.LabelNumber7.Size = New System.Drawing.Size(30, 19)
        Me.LabelNumber7.TabIndex = 392
        Me.LabelNumber7.Text = "7"
        Me.LabelNumber7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage5
        '
        Me.TextBoxmessage5.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage5.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage5.Location = New System.Drawing.Point(555, 197)
        Me.TextBoxmessage5.MaxLength = 32
        Me.TextBoxmessage5.Name = "TextBoxmessage5"
        Me.TextBoxmessage5.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage5.TabIndex = 391
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Controls.Add(Me.Panel8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(942, 458)
        Me.TabPage1.TabIndex = 6
        Me.TabPage1.Text = "Other Device Options"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.LinkLabelViewOnMaps)
        Me.Panel4.Controls.Add(Me.LinkLabelLongLatSite)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.ButtonWriteCoordianates)
        Me.Panel4.Controls.Add(Me.ButtonGetCoordianates)
        Me.Panel4.Controls.Add(Me.TextBoxLongitude)
        Me.Panel4.Controls.Add(Me.TextBoxLatitude)
        Me.Panel4.Location = New System.Drawing.Point(18, 316)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(907, 133)
        Me.Panel4.TabIndex = 425
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(2, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(258, 24)
        Me.Label2.TabIndex = 435
        Me.Label2.Text = "Assigned Device Location:"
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
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(11, 73)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(222, 20)
        Me.Label20.TabIndex = 432
        Me.Label20.Text = "Longitude:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(11, 34)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(222, 20)
        Me.Label26.TabIndex = 431
        Me.Label26.Text = "Latitude:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonWriteCoordianates
        '
        Me.ButtonWriteCoordianates.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonWriteCoordianates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonWriteCoordianates.Location = New System.Drawing.Point(683, 71)
        Me.ButtonWriteCoordianates.Name = "ButtonWriteCoordianates"
        Me.ButtonWriteCoordianates.Size = New System.Drawing.Size(205, 26)
        Me.ButtonWriteCoordianates.TabIndex = 430
        Me.ButtonWriteCoordianates.Text = "Set Coordianates"
        Me.ButtonWriteCoordianates.UseVisualStyleBackColor = False
        '
        'ButtonGetCoordianates
        '
        Me.ButtonGetCoordianates.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonGetCoordianates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGetCoordianates.Location = New System.Drawing.Point(683, 32)
        Me.ButtonGetCoordianates.Name = "ButtonGetCoordianates"
        Me.ButtonGetCoordianates.Size = New System.Drawing.Size(205, 26)
        Me.ButtonGetCoordianates.TabIndex = 429
        Me.ButtonGetCoordianates.Text = "Read Coordianates"
        Me.ButtonGetCoordianates.UseVisualStyleBackColor = False
        '
        'TextBoxLongitude
        '
        Me.TextBoxLongitude.Location = New System.Drawing.Point(239, 73)
        Me.TextBoxLongitude.Name = "TextBoxLongitude"
        Me.TextBoxLongitude.Size = New System.Drawing.Size(438, 22)
        Me.TextBoxLongitude.TabIndex = 428
        Me.TextBoxLongitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxLatitude
        '
        Me.TextBoxLatitude.Location = New System.Drawing.Point(239, 32)
        Me.TextBoxLatitude.Name = "TextBoxLatitude"
        Me.TextBoxLatitude.Size = New System.Drawing.Size(438, 22)
        Me.TextBoxLatitude.TabIndex = 427
        Me.TextBoxLatitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.SetPassKeyButton)
        Me.Panel5.Controls.Add(Me.ReadID)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.NumericUpDownPassword4)
        Me.Panel5.Controls.Add(Me.NumericUpDownPassword3)
        Me.Panel5.Controls.Add(Me.NumericUpDownPassword2)
        Me.Panel5.Controls.Add(Me.NumericUpDownPassword1)
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.Label44)
        Me.Panel5.Location = New System.Drawing.Point(18, 121)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(907, 92)
        Me.Panel5.TabIndex = 423
        '
        'SetPassKeyButton
        '
        Me.SetPassKeyButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetPassKeyButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPassKeyButton.Location = New System.Drawing.Point(743, 22)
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
        Me.ReadID.Location = New System.Drawing.Point(621, 22)
        Me.ReadID.Name = "ReadID"
        Me.ReadID.Size = New System.Drawing.Size(113, 50)
        Me.ReadID.TabIndex = 419
        Me.ReadID.Text = "Read Passkey"
        Me.ReadID.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(405, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(192, 27)
        Me.Label18.TabIndex = 418
        Me.Label18.Text = "(0-0-0-0) will Disable Passkey"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(3, 2)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(172, 24)
        Me.Label19.TabIndex = 414
        Me.Label19.Text = "Android Passkey:"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(303, 49)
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
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Location = New System.Drawing.Point(18, 13)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(907, 102)
        Me.Panel6.TabIndex = 422
        '
        'SetTagContactButton
        '
        Me.SetTagContactButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetTagContactButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetTagContactButton.Location = New System.Drawing.Point(743, 25)
        Me.SetTagContactButton.Name = "SetTagContactButton"
        Me.SetTagContactButton.Size = New System.Drawing.Size(113, 57)
        Me.SetTagContactButton.TabIndex = 420
        Me.SetTagContactButton.Text = "Set Tag And Contact"
        Me.SetTagContactButton.UseVisualStyleBackColor = False
        '
        'ReadTagButton
        '
        Me.ReadTagButton.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadTagButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadTagButton.Location = New System.Drawing.Point(621, 26)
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
        Me.Contact.Location = New System.Drawing.Point(244, 63)
        Me.Contact.MaxLength = 24
        Me.Contact.Name = "Contact"
        Me.Contact.Size = New System.Drawing.Size(357, 22)
        Me.Contact.TabIndex = 418
        Me.Contact.Text = "Click ""Read"" to download"
        Me.Contact.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(146, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 20)
        Me.Label21.TabIndex = 415
        Me.Label21.Text = "Tag:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(146, 62)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 20)
        Me.Label23.TabIndex = 416
        Me.Label23.Text = "Contact:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(148, 24)
        Me.Label29.TabIndex = 409
        Me.Label29.Text = "Tag && Contact:"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.ReadSetup)
        Me.Panel8.Controls.Add(Me.clrMaxMin)
        Me.Panel8.Controls.Add(Me.LabelMaximumDeviceReading)
        Me.Panel8.Controls.Add(Me.Label33)
        Me.Panel8.Controls.Add(Me.LabelMinDeviceReading)
        Me.Panel8.Controls.Add(Me.Label34)
        Me.Panel8.Location = New System.Drawing.Point(18, 219)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(907, 91)
        Me.Panel8.TabIndex = 421
        '
        'ReadSetup
        '
        Me.ReadSetup.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadSetup.Location = New System.Drawing.Point(683, 8)
        Me.ReadSetup.Name = "ReadSetup"
        Me.ReadSetup.Size = New System.Drawing.Size(209, 26)
        Me.ReadSetup.TabIndex = 400
        Me.ReadSetup.Text = "Read Min / Max Input Value"
        Me.ReadSetup.UseVisualStyleBackColor = False
        '
        'clrMaxMin
        '
        Me.clrMaxMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.clrMaxMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clrMaxMin.Location = New System.Drawing.Point(683, 50)
        Me.clrMaxMin.Name = "clrMaxMin"
        Me.clrMaxMin.Size = New System.Drawing.Size(209, 26)
        Me.clrMaxMin.TabIndex = 387
        Me.clrMaxMin.Text = "Clear Min / Max Input Value"
        Me.clrMaxMin.UseVisualStyleBackColor = False
        '
        'LabelMaximumDeviceReading
        '
        Me.LabelMaximumDeviceReading.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LabelMaximumDeviceReading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelMaximumDeviceReading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMaximumDeviceReading.ForeColor = System.Drawing.Color.Black
        Me.LabelMaximumDeviceReading.Location = New System.Drawing.Point(239, 50)
        Me.LabelMaximumDeviceReading.Name = "LabelMaximumDeviceReading"
        Me.LabelMaximumDeviceReading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMaximumDeviceReading.Size = New System.Drawing.Size(438, 26)
        Me.LabelMaximumDeviceReading.TabIndex = 264
        Me.LabelMaximumDeviceReading.Text = "  "
        Me.LabelMaximumDeviceReading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(30, 52)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(208, 20)
        Me.Label33.TabIndex = 263
        Me.Label33.Text = "Maximum Input Value:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelMinDeviceReading
        '
        Me.LabelMinDeviceReading.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LabelMinDeviceReading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelMinDeviceReading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMinDeviceReading.ForeColor = System.Drawing.Color.Black
        Me.LabelMinDeviceReading.Location = New System.Drawing.Point(239, 8)
        Me.LabelMinDeviceReading.Name = "LabelMinDeviceReading"
        Me.LabelMinDeviceReading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMinDeviceReading.Size = New System.Drawing.Size(438, 26)
        Me.LabelMinDeviceReading.TabIndex = 262
        Me.LabelMinDeviceReading.Text = "  "
        Me.LabelMinDeviceReading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(16, 10)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(222, 20)
        Me.Label34.TabIndex = 261
        Me.Label34.Text = "Miniumum Input Value:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonDisplayTest
        '
        Me.ButtonDisplayTest.BackColor = System.Drawing.Color.Orchid
        Me.ButtonDisplayTest.Location = New System.Drawing.Point(846, 60)
        Me.ButtonDisplayTest.Name = "ButtonDisplayTest"
        Me.ButtonDisplayTest.Size = New System.Drawing.Size(122, 26)
        Me.ButtonDisplayTest.TabIndex = 269
        Me.ButtonDisplayTest.Text = "Display Test"
        Me.ButtonDisplayTest.UseVisualStyleBackColor = False
        '
        'DM650VI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1128, 622)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "DM650VI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DM650VI - SMART  Voltage/mA Display Logger with Trip"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelCal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Sensor.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.PanelNullDigits.ResumeLayout(False)
        Me.PanelNullDigits.PerformLayout()
        Me.PanelSignalSet.ResumeLayout(False)
        Me.PanelSignalSet.PerformLayout()
        CType(Me.MinSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxSignal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFixedIcon.ResumeLayout(False)
        Me.PanelFixedIcon.PerformLayout()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PresetValue.ResumeLayout(False)
        Me.PresetValue.PerformLayout()
        CType(Me.Preset_signal_value, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSegments.ResumeLayout(False)
        Me.PanelSegments.PerformLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RelaySelect.ResumeLayout(False)
        Me.RelaySelect.PerformLayout()
        CType(Me.PictureBoxRly1Dia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRlyKeyDia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelrelay.ResumeLayout(False)
        Me.Panelrelay.PerformLayout()
        CType(Me.SetPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeadBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowBand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DisplayOptions.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.RangedTablePanel.ResumeLayout(False)
        Me.RangedTablePanel.PerformLayout()
        CType(Me.NumericUpDownRange7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.NumericUpDownPassword4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPassword3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPassword2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPassword1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
