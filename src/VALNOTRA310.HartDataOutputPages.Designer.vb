Partial Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'lblInfoNoPreAmbles
        '
        Me.lblInfoNoPreAmbles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoNoPreAmbles.Location = New System.Drawing.Point(3, 117)
        Me.lblInfoNoPreAmbles.Name = "lblInfoNoPreAmbles"
        Me.lblInfoNoPreAmbles.Size = New System.Drawing.Size(129, 13)
        Me.lblInfoNoPreAmbles.TabIndex = 34
        Me.lblInfoNoPreAmbles.Text = "No of PreAmbles Request"
        '
        'lblinfodeviceID_1
        '
        Me.lblinfodeviceID_1.AutoSize = True
        Me.lblinfodeviceID_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinfodeviceID_1.Location = New System.Drawing.Point(198, 48)
        Me.lblinfodeviceID_1.Name = "lblinfodeviceID_1"
        Me.lblinfodeviceID_1.Size = New System.Drawing.Size(67, 13)
        Me.lblinfodeviceID_1.TabIndex = 47
        Me.lblinfodeviceID_1.Text = "Device ID(2)"
        '
        'lblinfodeviceID_0
        '
        Me.lblinfodeviceID_0.AutoSize = True
        Me.lblinfodeviceID_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinfodeviceID_0.Location = New System.Drawing.Point(198, 35)
        Me.lblinfodeviceID_0.Name = "lblinfodeviceID_0"
        Me.lblinfodeviceID_0.Size = New System.Drawing.Size(67, 13)
        Me.lblinfodeviceID_0.TabIndex = 46
        Me.lblinfodeviceID_0.Text = "Device ID(1)"
        '
        'lblInfoHardRev
        '
        Me.lblInfoHardRev.AutoSize = True
        Me.lblInfoHardRev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoHardRev.Location = New System.Drawing.Point(3, 90)
        Me.lblInfoHardRev.Name = "lblInfoHardRev"
        Me.lblInfoHardRev.Size = New System.Drawing.Size(95, 13)
        Me.lblInfoHardRev.TabIndex = 45
        Me.lblInfoHardRev.Text = "Hardware  revision"
        '
        'lblInfoDeviceRev
        '
        Me.lblInfoDeviceRev.AutoSize = True
        Me.lblInfoDeviceRev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoDeviceRev.Location = New System.Drawing.Point(3, 61)
        Me.lblInfoDeviceRev.Name = "lblInfoDeviceRev"
        Me.lblInfoDeviceRev.Size = New System.Drawing.Size(80, 13)
        Me.lblInfoDeviceRev.TabIndex = 44
        Me.lblInfoDeviceRev.Text = "Device revision"
        '
        'lblInfoSoftRev
        '
        Me.lblInfoSoftRev.AutoSize = True
        Me.lblInfoSoftRev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoSoftRev.Location = New System.Drawing.Point(3, 77)
        Me.lblInfoSoftRev.Name = "lblInfoSoftRev"
        Me.lblInfoSoftRev.Size = New System.Drawing.Size(91, 13)
        Me.lblInfoSoftRev.TabIndex = 43
        Me.lblInfoSoftRev.Text = "Software  revision"
        '
        'lblInfoHartRev
        '
        Me.lblInfoHartRev.AutoSize = True
        Me.lblInfoHartRev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoHartRev.Location = New System.Drawing.Point(3, 48)
        Me.lblInfoHartRev.Name = "lblInfoHartRev"
        Me.lblInfoHartRev.Size = New System.Drawing.Size(66, 13)
        Me.lblInfoHartRev.TabIndex = 42
        Me.lblInfoHartRev.Text = "Hart revision"
        '
        'lblShortDeviceID
        '
        Me.lblShortDeviceID.AutoSize = True
        Me.lblShortDeviceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShortDeviceID.ForeColor = System.Drawing.Color.Black
        Me.lblShortDeviceID.Location = New System.Drawing.Point(142, 35)
        Me.lblShortDeviceID.Name = "lblShortDeviceID"
        Me.lblShortDeviceID.Size = New System.Drawing.Size(10, 13)
        Me.lblShortDeviceID.TabIndex = 41
        Me.lblShortDeviceID.Text = " "
        '
        'lblInfoShortID
        '
        Me.lblInfoShortID.AutoSize = True
        Me.lblInfoShortID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoShortID.Location = New System.Drawing.Point(3, 35)
        Me.lblInfoShortID.Name = "lblInfoShortID"
        Me.lblInfoShortID.Size = New System.Drawing.Size(83, 13)
        Me.lblInfoShortID.TabIndex = 40
        Me.lblInfoShortID.Text = "Short Device ID"
        '
        'lblDevRev
        '
        Me.lblDevRev.AutoSize = True
        Me.lblDevRev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDevRev.ForeColor = System.Drawing.Color.Black
        Me.lblDevRev.Location = New System.Drawing.Point(142, 62)
        Me.lblDevRev.Name = "lblDevRev"
        Me.lblDevRev.Size = New System.Drawing.Size(31, 13)
        Me.lblDevRev.TabIndex = 39
        Me.lblDevRev.Text = "????"
        '
        'lblInfoManftID
        '
        Me.lblInfoManftID.AutoSize = True
        Me.lblInfoManftID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoManftID.Location = New System.Drawing.Point(3, 19)
        Me.lblInfoManftID.Name = "lblInfoManftID"
        Me.lblInfoManftID.Size = New System.Drawing.Size(95, 13)
        Me.lblInfoManftID.TabIndex = 32
        Me.lblInfoManftID.Text = "Manufacturers ID  "
        '
        'lblManfID
        '
        Me.lblManfID.AutoSize = True
        Me.lblManfID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManfID.ForeColor = System.Drawing.Color.Black
        Me.lblManfID.Location = New System.Drawing.Point(142, 22)
        Me.lblManfID.Name = "lblManfID"
        Me.lblManfID.Size = New System.Drawing.Size(31, 13)
        Me.lblManfID.TabIndex = 33
        Me.lblManfID.Text = "????"
        '
        'lblSoftWareRev
        '
        Me.lblSoftWareRev.AutoSize = True
        Me.lblSoftWareRev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoftWareRev.ForeColor = System.Drawing.Color.Black
        Me.lblSoftWareRev.Location = New System.Drawing.Point(142, 77)
        Me.lblSoftWareRev.Name = "lblSoftWareRev"
        Me.lblSoftWareRev.Size = New System.Drawing.Size(31, 13)
        Me.lblSoftWareRev.TabIndex = 38
        Me.lblSoftWareRev.Text = "????"
        '
        'lblHartVersion
        '
        Me.lblHartVersion.AutoSize = True
        Me.lblHartVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHartVersion.ForeColor = System.Drawing.Color.Black
        Me.lblHartVersion.Location = New System.Drawing.Point(142, 49)
        Me.lblHartVersion.Name = "lblHartVersion"
        Me.lblHartVersion.Size = New System.Drawing.Size(31, 13)
        Me.lblHartVersion.TabIndex = 36
        Me.lblHartVersion.Text = "????"
        '
        'lblHardwareRev
        '
        Me.lblHardwareRev.AutoSize = True
        Me.lblHardwareRev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHardwareRev.ForeColor = System.Drawing.Color.Black
        Me.lblHardwareRev.Location = New System.Drawing.Point(142, 90)
        Me.lblHardwareRev.Name = "lblHardwareRev"
        Me.lblHardwareRev.Size = New System.Drawing.Size(31, 13)
        Me.lblHardwareRev.TabIndex = 37
        Me.lblHardwareRev.Text = "????"
        '
        'HartInfo
        '
        Me.HartInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.HartInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HartInfo.Controls.Add(Me.Panel8)
        Me.HartInfo.Controls.Add(Me.Panel3)
        Me.HartInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HartInfo.Location = New System.Drawing.Point(4, 28)
        Me.HartInfo.Name = "HartInfo"
        Me.HartInfo.Size = New System.Drawing.Size(946, 229)
        Me.HartInfo.TabIndex = 6
        Me.HartInfo.Text = "Hart Data"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.TextBoxMessage)
        Me.Panel8.Controls.Add(Me.lblConfigCounter)
        Me.Panel8.Controls.Add(Me.CfgChangeCount)
        Me.Panel8.Controls.Add(Me.TextBoxLongTag)
        Me.Panel8.Controls.Add(Me.cboPollingAddress)
        Me.Panel8.Controls.Add(Me.FinalAssyNumber)
        Me.Panel8.Controls.Add(Me.lblPollingAddress)
        Me.Panel8.Controls.Add(Me.lblMessage)
        Me.Panel8.Controls.Add(Me.TextboxTag)
        Me.Panel8.Controls.Add(Me.lblFinalAssemblyNumber)
        Me.Panel8.Controls.Add(Me.lblLongTag)
        Me.Panel8.Controls.Add(Me.lblDescription)
        Me.Panel8.Controls.Add(Me.lblTagNumber)
        Me.Panel8.Controls.Add(Me.TextboxDescription)
        Me.Panel8.Controls.Add(Me.lblDate)
        Me.Panel8.Controls.Add(Me.TagDateDay)
        Me.Panel8.Controls.Add(Me.TagDateyear)
        Me.Panel8.Controls.Add(Me.TagDatemonth)
        Me.Panel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Panel8.Location = New System.Drawing.Point(4, 14)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(515, 210)
        Me.Panel8.TabIndex = 285
        '
        'TextBoxMessage
        '
        Me.TextBoxMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxMessage.Location = New System.Drawing.Point(166, 71)
        Me.TextBoxMessage.MaxLength = 32
        Me.TextBoxMessage.Name = "TextBoxMessage"
        Me.TextBoxMessage.Size = New System.Drawing.Size(337, 21)
        Me.TextBoxMessage.TabIndex = 284
        Me.TextBoxMessage.Text = "???"
        Me.TextBoxMessage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblConfigCounter
        '
        Me.lblConfigCounter.AutoSize = True
        Me.lblConfigCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfigCounter.Location = New System.Drawing.Point(93, 180)
        Me.lblConfigCounter.Name = "lblConfigCounter"
        Me.lblConfigCounter.Size = New System.Drawing.Size(323, 16)
        Me.lblConfigCounter.TabIndex = 299
        Me.lblConfigCounter.Text = "Config  Counter (Changes made via HART interface) :"
        '
        'CfgChangeCount
        '
        Me.CfgChangeCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CfgChangeCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CfgChangeCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CfgChangeCount.ForeColor = System.Drawing.Color.Blue
        Me.CfgChangeCount.Location = New System.Drawing.Point(422, 177)
        Me.CfgChangeCount.Name = "CfgChangeCount"
        Me.CfgChangeCount.Size = New System.Drawing.Size(81, 24)
        Me.CfgChangeCount.TabIndex = 300
        Me.CfgChangeCount.Text = "0"
        Me.CfgChangeCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxLongTag
        '
        Me.TextBoxLongTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxLongTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxLongTag.Location = New System.Drawing.Point(166, 132)
        Me.TextBoxLongTag.MaxLength = 32
        Me.TextBoxLongTag.Name = "TextBoxLongTag"
        Me.TextBoxLongTag.Size = New System.Drawing.Size(337, 21)
        Me.TextBoxLongTag.TabIndex = 283
        Me.TextBoxLongTag.Text = "???"
        Me.TextBoxLongTag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboPollingAddress
        '
        Me.cboPollingAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cboPollingAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPollingAddress.Location = New System.Drawing.Point(374, 39)
        Me.cboPollingAddress.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.cboPollingAddress.Name = "cboPollingAddress"
        Me.cboPollingAddress.Size = New System.Drawing.Size(67, 21)
        Me.cboPollingAddress.TabIndex = 291
        Me.cboPollingAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FinalAssyNumber
        '
        Me.FinalAssyNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinalAssyNumber.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinalAssyNumber.Location = New System.Drawing.Point(167, 100)
        Me.FinalAssyNumber.Maximum = New Decimal(New Integer() {16777215, 0, 0, 0})
        Me.FinalAssyNumber.Name = "FinalAssyNumber"
        Me.FinalAssyNumber.Size = New System.Drawing.Size(153, 22)
        Me.FinalAssyNumber.TabIndex = 36
        Me.FinalAssyNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPollingAddress
        '
        Me.lblPollingAddress.AutoSize = True
        Me.lblPollingAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblPollingAddress.Location = New System.Drawing.Point(262, 44)
        Me.lblPollingAddress.Name = "lblPollingAddress"
        Me.lblPollingAddress.Size = New System.Drawing.Size(106, 16)
        Me.lblPollingAddress.TabIndex = 290
        Me.lblPollingAddress.Text = "Polling Address:"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblMessage.Location = New System.Drawing.Point(5, 73)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(68, 16)
        Me.lblMessage.TabIndex = 26
        Me.lblMessage.Text = "Message:"
        '
        'TextboxTag
        '
        Me.TextboxTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxTag.Location = New System.Drawing.Point(103, 8)
        Me.TextboxTag.MaxLength = 8
        Me.TextboxTag.Name = "TextboxTag"
        Me.TextboxTag.Size = New System.Drawing.Size(153, 21)
        Me.TextboxTag.TabIndex = 18
        Me.TextboxTag.Text = "???"
        Me.TextboxTag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFinalAssemblyNumber
        '
        Me.lblFinalAssemblyNumber.AutoSize = True
        Me.lblFinalAssemblyNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblFinalAssemblyNumber.Location = New System.Drawing.Point(5, 102)
        Me.lblFinalAssemblyNumber.Name = "lblFinalAssemblyNumber"
        Me.lblFinalAssemblyNumber.Size = New System.Drawing.Size(154, 16)
        Me.lblFinalAssemblyNumber.TabIndex = 24
        Me.lblFinalAssemblyNumber.Text = "Final Assembly Number:"
        '
        'lblLongTag
        '
        Me.lblLongTag.AutoSize = True
        Me.lblLongTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblLongTag.Location = New System.Drawing.Point(5, 134)
        Me.lblLongTag.Name = "lblLongTag"
        Me.lblLongTag.Size = New System.Drawing.Size(69, 16)
        Me.lblLongTag.TabIndex = 28
        Me.lblLongTag.Text = "Long Tag:"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblDescription.Location = New System.Drawing.Point(5, 44)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(79, 16)
        Me.lblDescription.TabIndex = 17
        Me.lblDescription.Text = "Description:"
        '
        'lblTagNumber
        '
        Me.lblTagNumber.AutoSize = True
        Me.lblTagNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagNumber.Location = New System.Drawing.Point(5, 9)
        Me.lblTagNumber.Name = "lblTagNumber"
        Me.lblTagNumber.Size = New System.Drawing.Size(87, 16)
        Me.lblTagNumber.TabIndex = 15
        Me.lblTagNumber.Text = "Tag Number:"
        '
        'TextboxDescription
        '
        Me.TextboxDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxDescription.Location = New System.Drawing.Point(103, 44)
        Me.TextboxDescription.MaxLength = 16
        Me.TextboxDescription.Name = "TextboxDescription"
        Me.TextboxDescription.Size = New System.Drawing.Size(153, 20)
        Me.TextboxDescription.TabIndex = 19
        Me.TextboxDescription.Text = "???"
        Me.TextboxDescription.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblDate.Location = New System.Drawing.Point(262, 10)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(84, 16)
        Me.lblDate.TabIndex = 16
        Me.lblDate.Text = "Date  D/M/Y:"
        '
        'TagDateDay
        '
        Me.TagDateDay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TagDateDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TagDateDay.Location = New System.Drawing.Point(347, 8)
        Me.TagDateDay.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.TagDateDay.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TagDateDay.Name = "TagDateDay"
        Me.TagDateDay.Size = New System.Drawing.Size(44, 21)
        Me.TagDateDay.TabIndex = 20
        Me.TagDateDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TagDateDay.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TagDateyear
        '
        Me.TagDateyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TagDateyear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TagDateyear.Location = New System.Drawing.Point(447, 8)
        Me.TagDateyear.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.TagDateyear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.TagDateyear.Name = "TagDateyear"
        Me.TagDateyear.Size = New System.Drawing.Size(56, 21)
        Me.TagDateyear.TabIndex = 22
        Me.TagDateyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TagDateyear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'TagDatemonth
        '
        Me.TagDatemonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TagDatemonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TagDatemonth.Location = New System.Drawing.Point(397, 9)
        Me.TagDatemonth.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.TagDatemonth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TagDatemonth.Name = "TagDatemonth"
        Me.TagDatemonth.Size = New System.Drawing.Size(44, 21)
        Me.TagDatemonth.TabIndex = 21
        Me.TagDatemonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TagDatemonth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblTransmitterId)
        Me.Panel3.Controls.Add(Me.lblUN_ID)
        Me.Panel3.Controls.Add(Me.SetSerialNumber)
        Me.Panel3.Controls.Add(Me.lblSerialNumber_1)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.lblTranaducerSerialNumber)
        Me.Panel3.Controls.Add(Me.WriteProtect)
        Me.Panel3.Location = New System.Drawing.Point(525, 14)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(413, 210)
        Me.Panel3.TabIndex = 0
        '
        'lblTransmitterId
        '
        Me.lblTransmitterId.BackColor = System.Drawing.Color.Transparent
        Me.lblTransmitterId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransmitterId.Location = New System.Drawing.Point(12, 10)
        Me.lblTransmitterId.Name = "lblTransmitterId"
        Me.lblTransmitterId.Size = New System.Drawing.Size(174, 20)
        Me.lblTransmitterId.TabIndex = 367
        Me.lblTransmitterId.Text = "Transmitter ID:"
        '
        'lblUN_ID
        '
        Me.lblUN_ID.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblUN_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUN_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUN_ID.ForeColor = System.Drawing.Color.Black
        Me.lblUN_ID.Location = New System.Drawing.Point(15, 33)
        Me.lblUN_ID.Name = "lblUN_ID"
        Me.lblUN_ID.ReadOnly = True
        Me.lblUN_ID.Size = New System.Drawing.Size(239, 29)
        Me.lblUN_ID.TabIndex = 366
        Me.lblUN_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SetSerialNumber
        '
        Me.SetSerialNumber.BackColor = System.Drawing.Color.LemonChiffon
        Me.SetSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetSerialNumber.Location = New System.Drawing.Point(144, 145)
        Me.SetSerialNumber.Name = "SetSerialNumber"
        Me.SetSerialNumber.Size = New System.Drawing.Size(64, 22)
        Me.SetSerialNumber.TabIndex = 365
        Me.SetSerialNumber.Text = "Set"
        Me.SetSerialNumber.UseVisualStyleBackColor = False
        '
        'lblSerialNumber_1
        '
        Me.lblSerialNumber_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSerialNumber_1.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerialNumber_1.ForeColor = System.Drawing.Color.Black
        Me.lblSerialNumber_1.Location = New System.Drawing.Point(15, 145)
        Me.lblSerialNumber_1.Maximum = New Decimal(New Integer() {16777215, 0, 0, 0})
        Me.lblSerialNumber_1.Name = "lblSerialNumber_1"
        Me.lblSerialNumber_1.Size = New System.Drawing.Size(123, 22)
        Me.lblSerialNumber_1.TabIndex = 364
        Me.lblSerialNumber_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 16)
        Me.Label4.TabIndex = 297
        '
        'WriteProtect
        '
        Me.WriteProtect.AutoSize = True
        Me.WriteProtect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WriteProtect.Location = New System.Drawing.Point(15, 180)
        Me.WriteProtect.Name = "WriteProtect"
        Me.WriteProtect.Size = New System.Drawing.Size(298, 20)
        Me.WriteProtect.TabIndex = 293
        Me.WriteProtect.Text = "Select Write Protect on HART Communication"
        Me.WriteProtect.UseVisualStyleBackColor = True
        '
        'Output
        '
        Me.Output.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Output.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Output.Controls.Add(Me.Panel10)
        Me.Output.Controls.Add(Me.Panel4)
        Me.Output.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Output.Location = New System.Drawing.Point(4, 28)
        Me.Output.Name = "Output"
        Me.Output.Size = New System.Drawing.Size(946, 229)
        Me.Output.TabIndex = 2
        Me.Output.Text = "mA Output "
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.CheckBoxNamur43)
        Me.Panel10.Controls.Add(Me.Panel_Loop_output)
        Me.Panel10.Controls.Add(Me.lbl4to20mASignal)
        Me.Panel10.Controls.Add(Me.lblLoopEnabled)
        Me.Panel10.Location = New System.Drawing.Point(339, 6)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(595, 210)
        Me.Panel10.TabIndex = 358
        '
        'Panel_Loop_output
        '
        Me.Panel_Loop_output.Controls.Add(Me.Trim20mA)
        Me.Panel_Loop_output.Controls.Add(Me.Start_20mA_Trim)
        Me.Panel_Loop_output.Controls.Add(Me.HighTrimApplied)
        Me.Panel_Loop_output.Controls.Add(Me.Trim4mA)
        Me.Panel_Loop_output.Controls.Add(Me.LowTrimApplied)
        Me.Panel_Loop_output.Controls.Add(Me.Panel_Loop_Range)
        Me.Panel_Loop_output.Controls.Add(Me.mATrimLbl2)
        Me.Panel_Loop_output.Controls.Add(Me.Start_4mA_Trim)
        Me.Panel_Loop_output.Controls.Add(Me.Panel_Loop_Preset)
        Me.Panel_Loop_output.Controls.Add(Me.TrimOutLow)
        Me.Panel_Loop_output.Controls.Add(Me.mATrimLbl1)
        Me.Panel_Loop_output.Controls.Add(Me.ResetTrim)
        Me.Panel_Loop_output.Controls.Add(Me.lblDACTrim)
        Me.Panel_Loop_output.Controls.Add(Me.TrimOutHigh)
        Me.Panel_Loop_output.Location = New System.Drawing.Point(3, 43)
        Me.Panel_Loop_output.Name = "Panel_Loop_output"
        Me.Panel_Loop_output.Size = New System.Drawing.Size(587, 162)
        Me.Panel_Loop_output.TabIndex = 368
        '
        'Trim20mA
        '
        Me.Trim20mA.BackColor = System.Drawing.Color.Gainsboro
        Me.Trim20mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Trim20mA.Location = New System.Drawing.Point(334, 131)
        Me.Trim20mA.Name = "Trim20mA"
        Me.Trim20mA.Size = New System.Drawing.Size(82, 21)
        Me.Trim20mA.TabIndex = 369
        Me.Trim20mA.Text = "Trim"
        Me.Trim20mA.UseVisualStyleBackColor = False
        '
        'Start_20mA_Trim
        '
        Me.Start_20mA_Trim.BackColor = System.Drawing.Color.Gainsboro
        Me.Start_20mA_Trim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Start_20mA_Trim.Location = New System.Drawing.Point(15, 130)
        Me.Start_20mA_Trim.Name = "Start_20mA_Trim"
        Me.Start_20mA_Trim.Size = New System.Drawing.Size(82, 24)
        Me.Start_20mA_Trim.TabIndex = 378
        Me.Start_20mA_Trim.Text = "Trim 20 mA"
        Me.Start_20mA_Trim.UseVisualStyleBackColor = False
        '
        'HighTrimApplied
        '
        Me.HighTrimApplied.AutoSize = True
        Me.HighTrimApplied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.HighTrimApplied.Location = New System.Drawing.Point(417, 134)
        Me.HighTrimApplied.Name = "HighTrimApplied"
        Me.HighTrimApplied.Size = New System.Drawing.Size(113, 16)
        Me.HighTrimApplied.TabIndex = 372
        Me.HighTrimApplied.Text = "High trim Applied:"
        '
        'Trim4mA
        '
        Me.Trim4mA.BackColor = System.Drawing.Color.Gainsboro
        Me.Trim4mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Trim4mA.Location = New System.Drawing.Point(334, 103)
        Me.Trim4mA.Name = "Trim4mA"
        Me.Trim4mA.Size = New System.Drawing.Size(82, 22)
        Me.Trim4mA.TabIndex = 368
        Me.Trim4mA.Text = "Trim"
        Me.Trim4mA.UseVisualStyleBackColor = False
        '
        'LowTrimApplied
        '
        Me.LowTrimApplied.AutoSize = True
        Me.LowTrimApplied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LowTrimApplied.Location = New System.Drawing.Point(417, 107)
        Me.LowTrimApplied.Name = "LowTrimApplied"
        Me.LowTrimApplied.Size = New System.Drawing.Size(109, 16)
        Me.LowTrimApplied.TabIndex = 371
        Me.LowTrimApplied.Text = "Low trim Applied:"
        '
        'Panel_Loop_Range
        '
        Me.Panel_Loop_Range.Controls.Add(Me.lblBurnoutValues)
        Me.Panel_Loop_Range.Controls.Add(Me.lblOutputCurrentLimits)
        Me.Panel_Loop_Range.Controls.Add(Me.MinLoopCurrent)
        Me.Panel_Loop_Range.Controls.Add(Me.lblLow)
        Me.Panel_Loop_Range.Controls.Add(Me.lblHigh)
        Me.Panel_Loop_Range.Controls.Add(Me.MaxLoopCurrent)
        Me.Panel_Loop_Range.Location = New System.Drawing.Point(8, 41)
        Me.Panel_Loop_Range.Name = "Panel_Loop_Range"
        Me.Panel_Loop_Range.Size = New System.Drawing.Size(574, 33)
        Me.Panel_Loop_Range.TabIndex = 368
        '
        'lblBurnoutValues
        '
        Me.lblBurnoutValues.AutoSize = True
        Me.lblBurnoutValues.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBurnoutValues.Location = New System.Drawing.Point(462, 9)
        Me.lblBurnoutValues.Name = "lblBurnoutValues"
        Me.lblBurnoutValues.Size = New System.Drawing.Size(107, 16)
        Me.lblBurnoutValues.TabIndex = 371
        Me.lblBurnoutValues.Text = "Burnout Values"
        '
        'lblOutputCurrentLimits
        '
        Me.lblOutputCurrentLimits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputCurrentLimits.Location = New System.Drawing.Point(4, 8)
        Me.lblOutputCurrentLimits.Name = "lblOutputCurrentLimits"
        Me.lblOutputCurrentLimits.Size = New System.Drawing.Size(206, 20)
        Me.lblOutputCurrentLimits.TabIndex = 347
        Me.lblOutputCurrentLimits.Text = "Output Current Limits (mA):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'MinLoopCurrent
        '
        Me.MinLoopCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MinLoopCurrent.DecimalPlaces = 3
        Me.MinLoopCurrent.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinLoopCurrent.ForeColor = System.Drawing.Color.Green
        Me.MinLoopCurrent.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.MinLoopCurrent.Location = New System.Drawing.Point(251, 6)
        Me.MinLoopCurrent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinLoopCurrent.Maximum = New Decimal(New Integer() {40, 0, 0, 65536})
        Me.MinLoopCurrent.Minimum = New Decimal(New Integer() {35, 0, 0, 65536})
        Me.MinLoopCurrent.Name = "MinLoopCurrent"
        Me.MinLoopCurrent.Size = New System.Drawing.Size(74, 22)
        Me.MinLoopCurrent.TabIndex = 346
        Me.MinLoopCurrent.Value = New Decimal(New Integer() {35, 0, 0, 65536})
        '
        'lblLow
        '
        Me.lblLow.AutoSize = True
        Me.lblLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblLow.Location = New System.Drawing.Point(209, 9)
        Me.lblLow.Name = "lblLow"
        Me.lblLow.Size = New System.Drawing.Size(35, 16)
        Me.lblLow.TabIndex = 350
        Me.lblLow.Text = "Low:"
        '
        'lblHigh
        '
        Me.lblHigh.AutoSize = True
        Me.lblHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblHigh.Location = New System.Drawing.Point(336, 9)
        Me.lblHigh.Name = "lblHigh"
        Me.lblHigh.Size = New System.Drawing.Size(39, 16)
        Me.lblHigh.TabIndex = 352
        Me.lblHigh.Text = "High:"
        '
        'MaxLoopCurrent
        '
        Me.MaxLoopCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MaxLoopCurrent.DecimalPlaces = 3
        Me.MaxLoopCurrent.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxLoopCurrent.ForeColor = System.Drawing.Color.Green
        Me.MaxLoopCurrent.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.MaxLoopCurrent.Location = New System.Drawing.Point(381, 7)
        Me.MaxLoopCurrent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaxLoopCurrent.Maximum = New Decimal(New Integer() {230, 0, 0, 65536})
        Me.MaxLoopCurrent.Minimum = New Decimal(New Integer() {200, 0, 0, 65536})
        Me.MaxLoopCurrent.Name = "MaxLoopCurrent"
        Me.MaxLoopCurrent.Size = New System.Drawing.Size(75, 22)
        Me.MaxLoopCurrent.TabIndex = 351
        Me.MaxLoopCurrent.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        '
        'mATrimLbl2
        '
        Me.mATrimLbl2.AutoSize = True
        Me.mATrimLbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.mATrimLbl2.Location = New System.Drawing.Point(106, 131)
        Me.mATrimLbl2.Name = "mATrimLbl2"
        Me.mATrimLbl2.Size = New System.Drawing.Size(139, 16)
        Me.mATrimLbl2.TabIndex = 363
        Me.mATrimLbl2.Text = "Enter Actual Loop mA:"
        '
        'Start_4mA_Trim
        '
        Me.Start_4mA_Trim.BackColor = System.Drawing.Color.Gainsboro
        Me.Start_4mA_Trim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Start_4mA_Trim.Location = New System.Drawing.Point(15, 100)
        Me.Start_4mA_Trim.Name = "Start_4mA_Trim"
        Me.Start_4mA_Trim.Size = New System.Drawing.Size(82, 24)
        Me.Start_4mA_Trim.TabIndex = 377
        Me.Start_4mA_Trim.Text = "Trim 4 mA"
        Me.Start_4mA_Trim.UseVisualStyleBackColor = False
        '
        'Panel_Loop_Preset
        '
        Me.Panel_Loop_Preset.Controls.Add(Me.PresetOutputValue)
        Me.Panel_Loop_Preset.Controls.Add(Me.PresetOutputcheckBox)
        Me.Panel_Loop_Preset.Location = New System.Drawing.Point(8, 3)
        Me.Panel_Loop_Preset.Name = "Panel_Loop_Preset"
        Me.Panel_Loop_Preset.Size = New System.Drawing.Size(519, 32)
        Me.Panel_Loop_Preset.TabIndex = 356
        '
        'PresetOutputValue
        '
        Me.PresetOutputValue.BackColor = System.Drawing.Color.White
        Me.PresetOutputValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PresetOutputValue.DecimalPlaces = 3
        Me.PresetOutputValue.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetOutputValue.ForeColor = System.Drawing.Color.Green
        Me.PresetOutputValue.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.PresetOutputValue.Location = New System.Drawing.Point(381, 4)
        Me.PresetOutputValue.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PresetOutputValue.Maximum = New Decimal(New Integer() {230, 0, 0, 65536})
        Me.PresetOutputValue.Minimum = New Decimal(New Integer() {35, 0, 0, 65536})
        Me.PresetOutputValue.Name = "PresetOutputValue"
        Me.PresetOutputValue.Size = New System.Drawing.Size(75, 22)
        Me.PresetOutputValue.TabIndex = 334
        Me.PresetOutputValue.Value = New Decimal(New Integer() {120, 0, 0, 65536})
        '
        'PresetOutputcheckBox
        '
        Me.PresetOutputcheckBox.AutoSize = True
        Me.PresetOutputcheckBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetOutputcheckBox.Location = New System.Drawing.Point(7, 5)
        Me.PresetOutputcheckBox.Name = "PresetOutputcheckBox"
        Me.PresetOutputcheckBox.Size = New System.Drawing.Size(307, 20)
        Me.PresetOutputcheckBox.TabIndex = 335
        Me.PresetOutputcheckBox.Text = "Fixed loop mA  (Note Resets on power up)"
        Me.PresetOutputcheckBox.UseVisualStyleBackColor = True
        '
        'TrimOutLow
        '
        Me.TrimOutLow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TrimOutLow.DecimalPlaces = 3
        Me.TrimOutLow.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrimOutLow.ForeColor = System.Drawing.Color.Green
        Me.TrimOutLow.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.TrimOutLow.Location = New System.Drawing.Point(253, 103)
        Me.TrimOutLow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TrimOutLow.Maximum = New Decimal(New Integer() {45, 0, 0, 65536})
        Me.TrimOutLow.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.TrimOutLow.Name = "TrimOutLow"
        Me.TrimOutLow.Size = New System.Drawing.Size(75, 22)
        Me.TrimOutLow.TabIndex = 361
        Me.TrimOutLow.Value = New Decimal(New Integer() {40, 0, 0, 65536})
        '
        'mATrimLbl1
        '
        Me.mATrimLbl1.AutoSize = True
        Me.mATrimLbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.mATrimLbl1.Location = New System.Drawing.Point(106, 105)
        Me.mATrimLbl1.Name = "mATrimLbl1"
        Me.mATrimLbl1.Size = New System.Drawing.Size(139, 16)
        Me.mATrimLbl1.TabIndex = 367
        Me.mATrimLbl1.Text = "Enter Actual Loop mA:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ResetTrim
        '
        Me.ResetTrim.BackColor = System.Drawing.Color.Gainsboro
        Me.ResetTrim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetTrim.Location = New System.Drawing.Point(530, 105)
        Me.ResetTrim.Name = "ResetTrim"
        Me.ResetTrim.Size = New System.Drawing.Size(51, 47)
        Me.ResetTrim.TabIndex = 370
        Me.ResetTrim.Text = "Clear Trim"
        Me.ResetTrim.UseVisualStyleBackColor = False
        '
        'lblDACTrim
        '
        Me.lblDACTrim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDACTrim.Location = New System.Drawing.Point(12, 80)
        Me.lblDACTrim.Name = "lblDACTrim"
        Me.lblDACTrim.Size = New System.Drawing.Size(139, 20)
        Me.lblDACTrim.TabIndex = 358
        Me.lblDACTrim.Text = "DAC Trim:"
        '
        'TrimOutHigh
        '
        Me.TrimOutHigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TrimOutHigh.DecimalPlaces = 3
        Me.TrimOutHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrimOutHigh.ForeColor = System.Drawing.Color.Green
        Me.TrimOutHigh.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.TrimOutHigh.Location = New System.Drawing.Point(253, 129)
        Me.TrimOutHigh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TrimOutHigh.Maximum = New Decimal(New Integer() {205, 0, 0, 65536})
        Me.TrimOutHigh.Minimum = New Decimal(New Integer() {195, 0, 0, 65536})
        Me.TrimOutHigh.Name = "TrimOutHigh"
        Me.TrimOutHigh.Size = New System.Drawing.Size(75, 22)
        Me.TrimOutHigh.TabIndex = 364
        Me.TrimOutHigh.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'lbl4to20mASignal
        '
        Me.lbl4to20mASignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4to20mASignal.ForeColor = System.Drawing.Color.Black
        Me.lbl4to20mASignal.Location = New System.Drawing.Point(15, 0)
        Me.lbl4to20mASignal.Name = "lbl4to20mASignal"
        Me.lbl4to20mASignal.Size = New System.Drawing.Size(323, 20)
        Me.lbl4to20mASignal.TabIndex = 357
        Me.lbl4to20mASignal.Text = "(4 to 20) mA Signal:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblLoopEnabled
        '
        Me.lblLoopEnabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoopEnabled.Location = New System.Drawing.Point(15, 20)
        Me.lblLoopEnabled.Name = "lblLoopEnabled"
        Me.lblLoopEnabled.Size = New System.Drawing.Size(404, 20)
        Me.lblLoopEnabled.TabIndex = 354
        Me.lblLoopEnabled.Text = "Loop Current Mode:"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lblPV_Out_Range_Units)
        Me.Panel4.Controls.Add(Me.lblSeconds)
        Me.Panel4.Controls.Add(Me.lblRangeFor4to20mASpan)
        Me.Panel4.Controls.Add(Me.filter)
        Me.Panel4.Controls.Add(Me.lblDampingProfileOut)
        Me.Panel4.Controls.Add(Me.PVLow)
        Me.Panel4.Controls.Add(Me.lblHigh20mA)
        Me.Panel4.Controls.Add(Me.PVHigh)
        Me.Panel4.Controls.Add(Me.lblLow4mA)
        Me.Panel4.Controls.Add(Me.lblProfileOut)
        Me.Panel4.Location = New System.Drawing.Point(16, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(317, 210)
        Me.Panel4.TabIndex = 357
        '
        'lblPV_Out_Range_Units
        '
        Me.lblPV_Out_Range_Units.AutoSize = True
        Me.lblPV_Out_Range_Units.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblPV_Out_Range_Units.ForeColor = System.Drawing.Color.Black
        Me.lblPV_Out_Range_Units.Location = New System.Drawing.Point(252, 58)
        Me.lblPV_Out_Range_Units.Name = "lblPV_Out_Range_Units"
        Me.lblPV_Out_Range_Units.Size = New System.Drawing.Size(21, 16)
        Me.lblPV_Out_Range_Units.TabIndex = 345
        Me.lblPV_Out_Range_Units.Text = "°C"
        '
        'lblSeconds
        '
        Me.lblSeconds.AutoSize = True
        Me.lblSeconds.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeconds.Location = New System.Drawing.Point(243, 29)
        Me.lblSeconds.Name = "lblSeconds"
        Me.lblSeconds.Size = New System.Drawing.Size(64, 16)
        Me.lblSeconds.TabIndex = 357
        Me.lblSeconds.Text = "Seconds"
        '
        'lblRangeFor4to20mASpan
        '
        Me.lblRangeFor4to20mASpan.AutoSize = True
        Me.lblRangeFor4to20mASpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRangeFor4to20mASpan.Location = New System.Drawing.Point(3, 101)
        Me.lblRangeFor4to20mASpan.Name = "lblRangeFor4to20mASpan"
        Me.lblRangeFor4to20mASpan.Size = New System.Drawing.Size(203, 16)
        Me.lblRangeFor4to20mASpan.TabIndex = 356
        Me.lblRangeFor4to20mASpan.Text = "Range for (4 to 20) mA span:"
        '
        'filter
        '
        Me.filter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.filter.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filter.ForeColor = System.Drawing.Color.Red
        Me.filter.Location = New System.Drawing.Point(137, 27)
        Me.filter.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.filter.Name = "filter"
        Me.filter.Size = New System.Drawing.Size(100, 22)
        Me.filter.TabIndex = 354
        Me.filter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDampingProfileOut
        '
        Me.lblDampingProfileOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDampingProfileOut.ForeColor = System.Drawing.Color.Black
        Me.lblDampingProfileOut.Location = New System.Drawing.Point(3, 8)
        Me.lblDampingProfileOut.Name = "lblDampingProfileOut"
        Me.lblDampingProfileOut.Size = New System.Drawing.Size(295, 20)
        Me.lblDampingProfileOut.TabIndex = 355
        Me.lblDampingProfileOut.Text = "Damping Profile Out (Process Variable):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PVLow
        '
        Me.PVLow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PVLow.DecimalPlaces = 1
        Me.PVLow.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
