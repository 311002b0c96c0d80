Partial Class DM650HM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.ExitCal.Location = New System.Drawing.Point(956, 61)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(122, 29)
        Me.ExitCal.TabIndex = 237
        Me.ExitCal.Text = "Exit Correction"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 300
        '
        'Timer3
        '
        Me.Timer3.Interval = 300
        '
        'Timer4
        '
        Me.Timer4.Interval = 300
        '
        'Timer5
        '
        Me.Timer5.Interval = 300
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.Panel15)
        Me.TabPage1.Controls.Add(Me.Panel16)
        Me.TabPage1.Controls.Add(Me.Panel17)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(943, 455)
        Me.TabPage1.TabIndex = 7
        Me.TabPage1.Text = "Other Device Options"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.LinkLabelViewOnMaps)
        Me.Panel4.Controls.Add(Me.LinkLabelLongLatSite)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.ButtonWriteCoordianates)
        Me.Panel4.Controls.Add(Me.ButtonGetCoordianates)
        Me.Panel4.Controls.Add(Me.TextBoxLongitude)
        Me.Panel4.Controls.Add(Me.TextBoxLatitude)
        Me.Panel4.Location = New System.Drawing.Point(18, 212)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(907, 133)
        Me.Panel4.TabIndex = 425
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(2, 2)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(264, 24)
        Me.Label24.TabIndex = 435
        Me.Label24.Text = "Assigned Device Location :"
        '
        'LinkLabelViewOnMaps
        '
        Me.LinkLabelViewOnMaps.AutoSize = True
        Me.LinkLabelViewOnMaps.Location = New System.Drawing.Point(476, 104)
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
        Me.LinkLabelLongLatSite.Location = New System.Drawing.Point(236, 104)
        Me.LinkLabelLongLatSite.Name = "LinkLabelLongLatSite"
        Me.LinkLabelLongLatSite.Size = New System.Drawing.Size(233, 16)
        Me.LinkLabelLongLatSite.TabIndex = 433
        Me.LinkLabelLongLatSite.TabStop = True
        Me.LinkLabelLongLatSite.Text = "Click here to get latitude and longitude"
        Me.LinkLabelLongLatSite.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(222, 20)
        Me.Label5.TabIndex = 432
        Me.Label5.Text = "Longitude :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(11, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(222, 20)
        Me.Label26.TabIndex = 431
        Me.Label26.Text = "Latitude :"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonWriteCoordianates
        '
        Me.ButtonWriteCoordianates.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonWriteCoordianates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonWriteCoordianates.Location = New System.Drawing.Point(683, 71)
        Me.ButtonWriteCoordianates.Name = "ButtonWriteCoordianates"
        Me.ButtonWriteCoordianates.Size = New System.Drawing.Size(215, 26)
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
        Me.ButtonGetCoordianates.Size = New System.Drawing.Size(215, 26)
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
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.SetPassKeyButton)
        Me.Panel15.Controls.Add(Me.ReadID)
        Me.Panel15.Controls.Add(Me.Label16)
        Me.Panel15.Controls.Add(Me.NumericUpDownPassword4)
        Me.Panel15.Controls.Add(Me.NumericUpDownPassword3)
        Me.Panel15.Controls.Add(Me.NumericUpDownPassword2)
        Me.Panel15.Controls.Add(Me.NumericUpDownPassword1)
        Me.Panel15.Controls.Add(Me.Label8)
        Me.Panel15.Controls.Add(Me.Label37)
        Me.Panel15.Location = New System.Drawing.Point(18, 114)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(907, 92)
        Me.Panel15.TabIndex = 423
        '
        'SetPassKeyButton
        '
        Me.SetPassKeyButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetPassKeyButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPassKeyButton.Location = New System.Drawing.Point(743, 20)
        Me.SetPassKeyButton.Name = "SetPassKeyButton"
        Me.SetPassKeyButton.Size = New System.Drawing.Size(113, 52)
        Me.SetPassKeyButton.TabIndex = 420
        Me.SetPassKeyButton.Text = "Set Passkey"
        Me.SetPassKeyButton.UseVisualStyleBackColor = False
        '
        'ReadID
        '
        Me.ReadID.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadID.Location = New System.Drawing.Point(621, 20)
        Me.ReadID.Name = "ReadID"
        Me.ReadID.Size = New System.Drawing.Size(113, 52)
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
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(2, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(178, 24)
        Me.Label8.TabIndex = 414
        Me.Label8.Text = "Android Passkey :"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(303, 47)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(132, 22)
        Me.Label37.TabIndex = 412
        Me.Label37.Text = "4 Number Key :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.SetTagContactButton)
        Me.Panel16.Controls.Add(Me.ReadTagButton)
        Me.Panel16.Controls.Add(Me.ReadTag)
        Me.Panel16.Controls.Add(Me.ReadWebAddress)
        Me.Panel16.Controls.Add(Me.Label60)
        Me.Panel16.Controls.Add(Me.Label63)
        Me.Panel16.Controls.Add(Me.Label65)
        Me.Panel16.Location = New System.Drawing.Point(18, 9)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(907, 97)
        Me.Panel16.TabIndex = 422
        '
        'SetTagContactButton
        '
        Me.SetTagContactButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetTagContactButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetTagContactButton.Location = New System.Drawing.Point(743, 26)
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
        Me.ReadTagButton.Location = New System.Drawing.Point(621, 25)
        Me.ReadTagButton.Name = "ReadTagButton"
        Me.ReadTagButton.Size = New System.Drawing.Size(113, 60)
        Me.ReadTagButton.TabIndex = 419
        Me.ReadTagButton.Text = "Read Tag And Contact"
        Me.ReadTagButton.UseVisualStyleBackColor = False
        '
        'ReadTag
        '
        Me.ReadTag.BackColor = System.Drawing.Color.AliceBlue
        Me.ReadTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadTag.ForeColor = System.Drawing.Color.Blue
        Me.ReadTag.Location = New System.Drawing.Point(239, 26)
        Me.ReadTag.MaxLength = 24
        Me.ReadTag.Name = "ReadTag"
        Me.ReadTag.Size = New System.Drawing.Size(362, 22)
        Me.ReadTag.TabIndex = 417
        Me.ReadTag.Text = "Click ""Read"" to download"
        Me.ReadTag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ReadWebAddress
        '
        Me.ReadWebAddress.BackColor = System.Drawing.Color.AliceBlue
        Me.ReadWebAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadWebAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadWebAddress.ForeColor = System.Drawing.Color.Blue
        Me.ReadWebAddress.Location = New System.Drawing.Point(239, 63)
        Me.ReadWebAddress.MaxLength = 24
        Me.ReadWebAddress.Name = "ReadWebAddress"
        Me.ReadWebAddress.Size = New System.Drawing.Size(362, 22)
        Me.ReadWebAddress.TabIndex = 418
        Me.ReadWebAddress.Text = "Click ""Read"" to download"
        Me.ReadWebAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(146, 25)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(78, 20)
        Me.Label60.TabIndex = 415
        Me.Label60.Text = "Tag :"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(146, 62)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(78, 20)
        Me.Label63.TabIndex = 416
        Me.Label63.Text = "Contact :"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(2, 2)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(154, 24)
        Me.Label65.TabIndex = 409
        Me.Label65.Text = "Tag && Contact :"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.Button1)
        Me.Panel17.Controls.Add(Me.LabelMaximumDeviceReading)
        Me.Panel17.Controls.Add(Me.Label67)
        Me.Panel17.Controls.Add(Me.clrMaxMin)
        Me.Panel17.Controls.Add(Me.LabelMinDeviceReading)
        Me.Panel17.Controls.Add(Me.Label69)
        Me.Panel17.Location = New System.Drawing.Point(18, 353)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(907, 91)
        Me.Panel17.TabIndex = 421
        Me.Panel17.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(683, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(215, 26)
        Me.Button1.TabIndex = 400
        Me.Button1.Text = "Read Min / Max Input Value"
        Me.Button1.UseVisualStyleBackColor = False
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
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(25, 52)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(208, 20)
        Me.Label67.TabIndex = 263
        Me.Label67.Text = "Maximum Input Value :"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'clrMaxMin
        '
        Me.clrMaxMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.clrMaxMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clrMaxMin.Location = New System.Drawing.Point(683, 50)
        Me.clrMaxMin.Name = "clrMaxMin"
        Me.clrMaxMin.Size = New System.Drawing.Size(215, 26)
        Me.clrMaxMin.TabIndex = 387
        Me.clrMaxMin.Text = "Clear Min / Max Input Value"
        Me.clrMaxMin.UseVisualStyleBackColor = False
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
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(11, 10)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(222, 20)
        Me.Label69.TabIndex = 261
        Me.Label69.Text = "Minimum Input Value :"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.lblRangeUnit)
        Me.TabPage2.Controls.Add(Me.cboMasterVariable)
        Me.TabPage2.Controls.Add(Me.LabelDisplayMenu)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.LabelAlertHeader)
        Me.TabPage2.Controls.Add(Me.AlertMessageCheckBox)
        Me.TabPage2.Controls.Add(Me.LabelRangeHeader)
        Me.TabPage2.Controls.Add(Me.AdvancedModeCheckBox)
        Me.TabPage2.Controls.Add(Me.ResetRangesButton)
        Me.TabPage2.Controls.Add(Me.Panel18)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage1)
        Me.TabPage2.Controls.Add(Me.TextBoxMsgDisplay)
        Me.TabPage2.Controls.Add(Me.TextBoxTimeDateNow)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage0)
        Me.TabPage2.Controls.Add(Me.TextBoxSensorError)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage2)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage3)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage4)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage5)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage6)
        Me.TabPage2.Controls.Add(Me.LabelMsgBHeader)
        Me.TabPage2.Controls.Add(Me.LabelMsgAHeader)
        Me.TabPage2.Controls.Add(Me.ComboBoxrelaymessage_off_A)
        Me.TabPage2.Controls.Add(Me.ComboBoxrelaymessage_on_A)
        Me.TabPage2.Controls.Add(Me.labelMessage10Off)
        Me.TabPage2.Controls.Add(Me.labelMessage10On)
        Me.TabPage2.Controls.Add(Me.lblRelayMessage)
        Me.TabPage2.Controls.Add(Me.LabelNumberHeader)
        Me.TabPage2.Controls.Add(Me.LabelNumber2)
        Me.TabPage2.Controls.Add(Me.LabelNumber1)
        Me.TabPage2.Controls.Add(Me.LabelNumber0)
        Me.TabPage2.Controls.Add(Me.LabelNumber3)
        Me.TabPage2.Controls.Add(Me.LabelNumber10)
        Me.TabPage2.Controls.Add(Me.LabelNumber4)
        Me.TabPage2.Controls.Add(Me.LabelMessageHeader)
        Me.TabPage2.Controls.Add(Me.LabelNumber5)
        Me.TabPage2.Controls.Add(Me.LabelNumber6)
        Me.TabPage2.Controls.Add(Me.LabelNumber11)
        Me.TabPage2.Controls.Add(Me.LabelNumber7)
        Me.TabPage2.Controls.Add(Me.LabelNumber8)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(943, 455)
        Me.TabPage2.TabIndex = 8
        Me.TabPage2.Text = "Advanced Display Options"
        '
        'lblRangeUnit
        '
        Me.lblRangeUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblRangeUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRangeUnit.ForeColor = System.Drawing.Color.Blue
        Me.lblRangeUnit.Location = New System.Drawing.Point(35, 90)
        Me.lblRangeUnit.Name = "lblRangeUnit"
        Me.lblRangeUnit.Size = New System.Drawing.Size(226, 20)
        Me.lblRangeUnit.TabIndex = 541
        Me.lblRangeUnit.Text = "% RH"
        '
        'cboMasterVariable
        '
        Me.cboMasterVariable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMasterVariable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMasterVariable.FormattingEnabled = True
        Me.cboMasterVariable.Items.AddRange(New Object() {"% RH", "Temperature ", "Dew Point ", "Delta Temperature"})
        Me.cboMasterVariable.Location = New System.Drawing.Point(134, 34)
        Me.cboMasterVariable.Name = "cboMasterVariable"
        Me.cboMasterVariable.Size = New System.Drawing.Size(171, 23)
        Me.cboMasterVariable.TabIndex = 506
        '
        'LabelDisplayMenu
        '
        Me.LabelDisplayMenu.BackColor = System.Drawing.Color.Transparent
        Me.LabelDisplayMenu.Enabled = False
        Me.LabelDisplayMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDisplayMenu.Location = New System.Drawing.Point(10, 69)
        Me.LabelDisplayMenu.Name = "LabelDisplayMenu"
        Me.LabelDisplayMenu.Size = New System.Drawing.Size(478, 20)
        Me.LabelDisplayMenu.TabIndex = 504
        Me.LabelDisplayMenu.Text = "Display Menu (Msg A Msg B Displayed Alternatively) :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(517, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(366, 16)
        Me.Label20.TabIndex = 539
        Me.Label20.Text = "Advanced display options are not advised below -5 °C (23°F)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label9.Location = New System.Drawing.Point(395, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 18)
        Me.Label9.TabIndex = 540
        Me.Label9.Text = "Please Note :-"
        '
        'LabelAlertHeader
        '
        Me.LabelAlertHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelAlertHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlertHeader.Location = New System.Drawing.Point(259, 89)
        Me.LabelAlertHeader.Name = "LabelAlertHeader"
        Me.LabelAlertHeader.Size = New System.Drawing.Size(96, 20)
        Me.LabelAlertHeader.TabIndex = 508
        Me.LabelAlertHeader.Text = "Alert (LED)"
        Me.LabelAlertHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AlertMessageCheckBox
        '
        Me.AlertMessageCheckBox.AutoSize = True
        Me.AlertMessageCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.AlertMessageCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlertMessageCheckBox.Location = New System.Drawing.Point(534, 424)
        Me.AlertMessageCheckBox.Name = "AlertMessageCheckBox"
        Me.AlertMessageCheckBox.Size = New System.Drawing.Size(266, 20)
        Me.AlertMessageCheckBox.TabIndex = 430
        Me.AlertMessageCheckBox.Text = "Msg B displays Alert Status when in Alert"
        Me.AlertMessageCheckBox.UseVisualStyleBackColor = False
        '
        'LabelRangeHeader
        '
        Me.LabelRangeHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelRangeHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRangeHeader.Location = New System.Drawing.Point(7, 35)
        Me.LabelRangeHeader.Name = "LabelRangeHeader"
        Me.LabelRangeHeader.Size = New System.Drawing.Size(121, 20)
        Me.LabelRangeHeader.TabIndex = 507
        Me.LabelRangeHeader.Text = "Select Signal :"
        '
        'AdvancedModeCheckBox
        '
        Me.AdvancedModeCheckBox.AutoSize = True
        Me.AdvancedModeCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.AdvancedModeCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AdvancedModeCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvancedModeCheckBox.Location = New System.Drawing.Point(7, 8)
        Me.AdvancedModeCheckBox.Name = "AdvancedModeCheckBox"
        Me.AdvancedModeCheckBox.Size = New System.Drawing.Size(308, 24)
        Me.AdvancedModeCheckBox.TabIndex = 505
        Me.AdvancedModeCheckBox.Text = "Enable Advanced Messaging Mode"
        Me.AdvancedModeCheckBox.UseVisualStyleBackColor = False
        '
        'ResetRangesButton
        '
        Me.ResetRangesButton.BackColor = System.Drawing.Color.Transparent
        Me.ResetRangesButton.Location = New System.Drawing.Point(420, 429)
        Me.ResetRangesButton.Name = "ResetRangesButton"
        Me.ResetRangesButton.Size = New System.Drawing.Size(62, 23)
        Me.ResetRangesButton.TabIndex = 503
        Me.ResetRangesButton.Text = "Reset"
        Me.ResetRangesButton.UseVisualStyleBackColor = False
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Transparent
        Me.Panel18.Controls.Add(Me.RangedTablePanel)
        Me.Panel18.Location = New System.Drawing.Point(35, 112)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(453, 313)
        Me.Panel18.TabIndex = 502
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
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange7_C, 0, 7)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange6_C, 0, 6)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange5_C, 0, 5)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange4_C, 0, 4)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange3_C, 0, 3)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange2_C, 0, 2)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange1_C, 0, 1)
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
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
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
        Me.ComboBoxMsgA0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgA0.Location = New System.Drawing.Point(318, 9)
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
        Me.LabelCopyRange5.ForeColor = System.Drawing.SystemColors.GrayText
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
        Me.LabelCopyRange4.ForeColor = System.Drawing.SystemColors.GrayText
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
        Me.LabelCopyRange3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange3.Location = New System.Drawing.Point(132, 125)
        Me.LabelCopyRange3.Name = "LabelCopyRange3"
        Me.LabelCopyRange3.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange3.TabIndex = 327
        Me.LabelCopyRange3.Text = "0.000"
        Me.LabelCopyRange3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange2
        '
        Me.LabelCopyRange2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange2.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange2.Location = New System.Drawing.Point(132, 86)
        Me.LabelCopyRange2.Name = "LabelCopyRange2"
        Me.LabelCopyRange2.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange2.TabIndex = 326
        Me.LabelCopyRange2.Text = "0.000"
        Me.LabelCopyRange2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange1
        '
        Me.LabelCopyRange1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange1.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange1.Location = New System.Drawing.Point(132, 47)
        Me.LabelCopyRange1.Name = "LabelCopyRange1"
        Me.LabelCopyRange1.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange1.TabIndex = 325
        Me.LabelCopyRange1.Text = "0.000"
        Me.LabelCopyRange1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange0
        '
        Me.LabelCopyRange0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange0.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange0.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange0.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange0.Location = New System.Drawing.Point(132, 8)
        Me.LabelCopyRange0.Name = "LabelCopyRange0"
        Me.LabelCopyRange0.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange0.TabIndex = 324
        Me.LabelCopyRange0.Text = "0.000"
        Me.LabelCopyRange0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDownRange7_C
        '
        Me.NumericUpDownRange7_C.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange7_C.DecimalPlaces = 1
        Me.NumericUpDownRange7_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange7_C.Location = New System.Drawing.Point(4, 281)
        Me.NumericUpDownRange7_C.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumericUpDownRange7_C.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownRange7_C.Name = "NumericUpDownRange7_C"
        Me.NumericUpDownRange7_C.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange7_C.TabIndex = 320
        Me.NumericUpDownRange7_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDownRange6_C
        '
        Me.NumericUpDownRange6_C.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange6_C.DecimalPlaces = 1
        Me.NumericUpDownRange6_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange6_C.Location = New System.Drawing.Point(4, 242)
        Me.NumericUpDownRange6_C.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumericUpDownRange6_C.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownRange6_C.Name = "NumericUpDownRange6_C"
        Me.NumericUpDownRange6_C.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange6_C.TabIndex = 318
        Me.NumericUpDownRange6_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange6_C.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'NumericUpDownRange5_C
        '
        Me.NumericUpDownRange5_C.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange5_C.DecimalPlaces = 1
        Me.NumericUpDownRange5_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange5_C.Location = New System.Drawing.Point(4, 203)
        Me.NumericUpDownRange5_C.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumericUpDownRange5_C.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownRange5_C.Name = "NumericUpDownRange5_C"
        Me.NumericUpDownRange5_C.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange5_C.TabIndex = 316
        Me.NumericUpDownRange5_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange5_C.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'NumericUpDownRange4_C
        '
        Me.NumericUpDownRange4_C.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange4_C.DecimalPlaces = 1
        Me.NumericUpDownRange4_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange4_C.Location = New System.Drawing.Point(4, 164)
        Me.NumericUpDownRange4_C.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumericUpDownRange4_C.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownRange4_C.Name = "NumericUpDownRange4_C"
        Me.NumericUpDownRange4_C.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange4_C.TabIndex = 314
        Me.NumericUpDownRange4_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange4_C.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownRange3_C
        '
        Me.NumericUpDownRange3_C.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange3_C.DecimalPlaces = 1
        Me.NumericUpDownRange3_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange3_C.Location = New System.Drawing.Point(4, 125)
        Me.NumericUpDownRange3_C.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumericUpDownRange3_C.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownRange3_C.Name = "NumericUpDownRange3_C"
        Me.NumericUpDownRange3_C.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange3_C.TabIndex = 312
        Me.NumericUpDownRange3_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange3_C.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'NumericUpDownRange2_C
        '
        Me.NumericUpDownRange2_C.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange2_C.DecimalPlaces = 1
        Me.NumericUpDownRange2_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange2_C.Location = New System.Drawing.Point(4, 86)
    End Sub

End Class
