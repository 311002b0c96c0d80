Partial Class DM650TM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.LabelAlertHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlertHeader.Location = New System.Drawing.Point(248, 72)
        Me.LabelAlertHeader.Name = "LabelAlertHeader"
        Me.LabelAlertHeader.Size = New System.Drawing.Size(94, 20)
        Me.LabelAlertHeader.TabIndex = 286
        Me.LabelAlertHeader.Text = "Alert (LED)"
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
        Me.LabelRangeHeader.TabIndex = 285
        Me.LabelRangeHeader.Text = "Range  °C"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Panel13)
        Me.TabPage2.Controls.Add(Me.Panel11)
        Me.TabPage2.Controls.Add(Me.Panel5)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(943, 455)
        Me.TabPage2.TabIndex = 7
        Me.TabPage2.Text = "Other Device Options"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.Label24)
        Me.Panel13.Controls.Add(Me.LinkLabelViewOnMaps)
        Me.Panel13.Controls.Add(Me.LinkLabelLongLatSite)
        Me.Panel13.Controls.Add(Me.Label18)
        Me.Panel13.Controls.Add(Me.Label17)
        Me.Panel13.Controls.Add(Me.ButtonWriteCoordianates)
        Me.Panel13.Controls.Add(Me.ButtonGetCoordianates)
        Me.Panel13.Controls.Add(Me.TextBoxLongitude)
        Me.Panel13.Controls.Add(Me.TextBoxLatitude)
        Me.Panel13.Location = New System.Drawing.Point(18, 309)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(907, 133)
        Me.Panel13.TabIndex = 421
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(2, 2)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(258, 24)
        Me.Label24.TabIndex = 435
        Me.Label24.Text = "Assigned Device Location:"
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
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(11, 73)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(222, 20)
        Me.Label18.TabIndex = 432
        Me.Label18.Text = "Longitude:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(11, 34)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(222, 20)
        Me.Label17.TabIndex = 431
        Me.Label17.Text = "Latitude:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.SetPassKeyButton)
        Me.Panel11.Controls.Add(Me.ReadID)
        Me.Panel11.Controls.Add(Me.Label16)
        Me.Panel11.Controls.Add(Me.NumericUpDownPassword4)
        Me.Panel11.Controls.Add(Me.NumericUpDownPassword3)
        Me.Panel11.Controls.Add(Me.NumericUpDownPassword2)
        Me.Panel11.Controls.Add(Me.NumericUpDownPassword1)
        Me.Panel11.Controls.Add(Me.Label6)
        Me.Panel11.Controls.Add(Me.Label44)
        Me.Panel11.Location = New System.Drawing.Point(18, 116)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(907, 84)
        Me.Panel11.TabIndex = 420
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
        Me.ReadID.Location = New System.Drawing.Point(621, 21)
        Me.ReadID.Name = "ReadID"
        Me.ReadID.Size = New System.Drawing.Size(113, 50)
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
        Me.Label6.Location = New System.Drawing.Point(2, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(172, 24)
        Me.Label6.TabIndex = 414
        Me.Label6.Text = "Android Passkey:"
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
        Me.Label44.Text = "4 Number Key:" + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10) + Global.Microsoft.VisualBasic.ChrW(13) + Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.SetTagContactButton)
        Me.Panel5.Controls.Add(Me.ReadTagButton)
        Me.Panel5.Controls.Add(Me.Tag_No)
        Me.Panel5.Controls.Add(Me.Contact)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Location = New System.Drawing.Point(18, 8)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(907, 99)
        Me.Panel5.TabIndex = 419
        '
        'SetTagContactButton
        '
        Me.SetTagContactButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetTagContactButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetTagContactButton.Location = New System.Drawing.Point(745, 26)
        Me.SetTagContactButton.Name = "SetTagContactButton"
        Me.SetTagContactButton.Size = New System.Drawing.Size(111, 59)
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
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(146, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 20)
        Me.Label15.TabIndex = 415
        Me.Label15.Text = "Tag:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(146, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 20)
        Me.Label9.TabIndex = 416
        Me.Label9.Text = "Contact:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(2, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 24)
        Me.Label4.TabIndex = 409
        Me.Label4.Text = "Tag && Contact:"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.ReadSetup)
        Me.Panel4.Controls.Add(Me.LabelMaximumDeviceReading)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.clrMaxMin)
        Me.Panel4.Controls.Add(Me.LabelMinDeviceReading)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Location = New System.Drawing.Point(18, 209)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(907, 91)
        Me.Panel4.TabIndex = 392
        '
        'ReadSetup
        '
        Me.ReadSetup.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadSetup.Location = New System.Drawing.Point(683, 8)
        Me.ReadSetup.Name = "ReadSetup"
        Me.ReadSetup.Size = New System.Drawing.Size(205, 26)
        Me.ReadSetup.TabIndex = 400
        Me.ReadSetup.Text = "Read Min / Max Input Value"
        Me.ReadSetup.UseVisualStyleBackColor = False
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
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(25, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(208, 20)
        Me.Label7.TabIndex = 263
        Me.Label7.Text = "Maximum Input Value:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'clrMaxMin
        '
        Me.clrMaxMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.clrMaxMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clrMaxMin.Location = New System.Drawing.Point(683, 50)
        Me.clrMaxMin.Name = "clrMaxMin"
        Me.clrMaxMin.Size = New System.Drawing.Size(205, 26)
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
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(222, 20)
        Me.Label3.TabIndex = 261
        Me.Label3.Text = "Miniumum Input Value:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.ButtonDisplayTest)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Location = New System.Drawing.Point(4, 518)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(1112, 74)
        Me.PanelCal.TabIndex = 197
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.SetmV)
        Me.Panel7.Controls.Add(Me.Set_RTD)
        Me.Panel7.Controls.Add(Me.signal_read)
        Me.Panel7.Controls.Add(Me.Label20)
        Me.Panel7.Controls.Add(Me.mVSignal)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.OhmsSignal)
        Me.Panel7.Controls.Add(Me.ButtonCal0mV)
        Me.Panel7.Controls.Add(Me.txtCal0mV)
        Me.Panel7.Controls.Add(Me.txtCal50mV)
        Me.Panel7.Controls.Add(Me.ButtonCal200mV)
        Me.Panel7.Controls.Add(Me.txtCal0R_GAIN8)
        Me.Panel7.Controls.Add(Me.txtCal499R)
        Me.Panel7.Controls.Add(Me.ButtonCal100R)
        Me.Panel7.Controls.Add(Me.ButtonCal249R)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(3, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(868, 65)
        Me.Panel7.TabIndex = 241
        '
        'SetmV
        '
        Me.SetmV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetmV.Location = New System.Drawing.Point(312, 13)
        Me.SetmV.Name = "SetmV"
        Me.SetmV.Size = New System.Drawing.Size(45, 39)
        Me.SetmV.TabIndex = 246
        Me.SetmV.Text = "mV"
        Me.SetmV.UseVisualStyleBackColor = False
        '
        'Set_RTD
        '
        Me.Set_RTD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Set_RTD.Location = New System.Drawing.Point(20, 13)
        Me.Set_RTD.Name = "Set_RTD"
        Me.Set_RTD.Size = New System.Drawing.Size(45, 39)
        Me.Set_RTD.TabIndex = 245
        Me.Set_RTD.Text = "RTD"
        Me.Set_RTD.UseVisualStyleBackColor = False
        '
        'signal_read
        '
        Me.signal_read.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.signal_read.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.signal_read.Location = New System.Drawing.Point(764, 13)
        Me.signal_read.Name = "signal_read"
        Me.signal_read.Size = New System.Drawing.Size(74, 41)
        Me.signal_read.TabIndex = 244
        Me.signal_read.Text = "READ SIGNALS"
        Me.signal_read.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label20.Location = New System.Drawing.Point(553, 36)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 16)
        Me.Label20.TabIndex = 242
        Me.Label20.Text = "mV Signal"
        '
        'mVSignal
        '
        Me.mVSignal.BackColor = System.Drawing.Color.White
        Me.mVSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mVSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mVSignal.ForeColor = System.Drawing.Color.Black
        Me.mVSignal.Location = New System.Drawing.Point(668, 36)
        Me.mVSignal.Name = "mVSignal"
        Me.mVSignal.Size = New System.Drawing.Size(86, 25)
        Me.mVSignal.TabIndex = 243
        Me.mVSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label22.Location = New System.Drawing.Point(553, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(93, 16)
        Me.Label22.TabIndex = 240
        Me.Label22.Text = "ohms Signal"
        '
        'OhmsSignal
        '
        Me.OhmsSignal.BackColor = System.Drawing.Color.White
        Me.OhmsSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OhmsSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OhmsSignal.ForeColor = System.Drawing.Color.Black
        Me.OhmsSignal.Location = New System.Drawing.Point(668, 6)
        Me.OhmsSignal.Name = "OhmsSignal"
        Me.OhmsSignal.Size = New System.Drawing.Size(86, 25)
        Me.OhmsSignal.TabIndex = 241
        Me.OhmsSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonCal0mV
        '
        Me.ButtonCal0mV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal0mV.Location = New System.Drawing.Point(378, 8)
        Me.ButtonCal0mV.Name = "ButtonCal0mV"
        Me.ButtonCal0mV.Size = New System.Drawing.Size(64, 24)
        Me.ButtonCal0mV.TabIndex = 124
        Me.ButtonCal0mV.Text = "0mV"
        Me.ButtonCal0mV.UseVisualStyleBackColor = False
        '
        'txtCal0mV
        '
        Me.txtCal0mV.BackColor = System.Drawing.Color.White
        Me.txtCal0mV.Location = New System.Drawing.Point(465, 9)
        Me.txtCal0mV.Name = "txtCal0mV"
        Me.txtCal0mV.Size = New System.Drawing.Size(71, 20)
        Me.txtCal0mV.TabIndex = 123
        '
        'txtCal50mV
        '
        Me.txtCal50mV.BackColor = System.Drawing.Color.White
        Me.txtCal50mV.Location = New System.Drawing.Point(465, 36)
        Me.txtCal50mV.Name = "txtCal50mV"
        Me.txtCal50mV.Size = New System.Drawing.Size(71, 20)
        Me.txtCal50mV.TabIndex = 122
        '
        'ButtonCal200mV
        '
        Me.ButtonCal200mV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal200mV.Location = New System.Drawing.Point(378, 37)
        Me.ButtonCal200mV.Name = "ButtonCal200mV"
        Me.ButtonCal200mV.Size = New System.Drawing.Size(64, 24)
        Me.ButtonCal200mV.TabIndex = 121
        Me.ButtonCal200mV.Text = "200mV"
        Me.ButtonCal200mV.UseVisualStyleBackColor = False
        '
        'txtCal0R_GAIN8
        '
        Me.txtCal0R_GAIN8.BackColor = System.Drawing.Color.White
        Me.txtCal0R_GAIN8.Location = New System.Drawing.Point(193, 38)
        Me.txtCal0R_GAIN8.Name = "txtCal0R_GAIN8"
        Me.txtCal0R_GAIN8.ReadOnly = True
        Me.txtCal0R_GAIN8.Size = New System.Drawing.Size(71, 20)
        Me.txtCal0R_GAIN8.TabIndex = 117
        '
        'txtCal499R
        '
        Me.txtCal499R.BackColor = System.Drawing.Color.White
        Me.txtCal499R.Location = New System.Drawing.Point(193, 13)
        Me.txtCal499R.Name = "txtCal499R"
        Me.txtCal499R.ReadOnly = True
        Me.txtCal499R.Size = New System.Drawing.Size(71, 20)
        Me.txtCal499R.TabIndex = 116
        '
        'ButtonCal100R
        '
        Me.ButtonCal100R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonCal100R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal100R.Location = New System.Drawing.Point(110, 39)
        Me.ButtonCal100R.Name = "ButtonCal100R"
        Me.ButtonCal100R.Size = New System.Drawing.Size(64, 20)
        Me.ButtonCal100R.TabIndex = 113
        Me.ButtonCal100R.Text = "100R"
        Me.ButtonCal100R.UseVisualStyleBackColor = False
        '
        'ButtonCal249R
        '
        Me.ButtonCal249R.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonCal249R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal249R.Location = New System.Drawing.Point(110, 11)
        Me.ButtonCal249R.Name = "ButtonCal249R"
        Me.ButtonCal249R.Size = New System.Drawing.Size(64, 22)
        Me.ButtonCal249R.TabIndex = 112
        Me.ButtonCal249R.Text = "249R"
        Me.ButtonCal249R.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(1035, 4)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(74, 41)
        Me.ButtonFactoryReset.TabIndex = 240
        Me.ButtonFactoryReset.Text = "FCTRY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmdReadCal.Location = New System.Drawing.Point(877, 4)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(74, 41)
        Me.cmdReadCal.TabIndex = 238
        Me.cmdReadCal.Text = "READ CAL"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ExitCal.Location = New System.Drawing.Point(955, 4)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(74, 41)
        Me.ExitCal.TabIndex = 237
        Me.ExitCal.Text = "EXIT CAL"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.ReadDate)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.ReadTime)
        Me.Panel3.Controls.Add(Me.butClearLogData)
        Me.Panel3.Controls.Add(Me.RLYA)
        Me.Panel3.Controls.Add(Me.Label79)
        Me.Panel3.Controls.Add(Me.Deg_F)
        Me.Panel3.Controls.Add(Me.butSyncClock)
        Me.Panel3.Controls.Add(Me.Deg_C)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.CJ)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Temperature)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Location = New System.Drawing.Point(958, 51)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(155, 454)
        Me.Panel3.TabIndex = 195
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.CausesValidation = False
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label36.Location = New System.Drawing.Point(1, 289)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(53, 18)
        Me.Label36.TabIndex = 406
        Me.Label36.Text = "Date :"
        '
        'ReadDate
        '
        Me.ReadDate.BackColor = System.Drawing.Color.White
        Me.ReadDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadDate.ForeColor = System.Drawing.Color.Black
        Me.ReadDate.Location = New System.Drawing.Point(10, 309)
        Me.ReadDate.Name = "ReadDate"
        Me.ReadDate.Size = New System.Drawing.Size(134, 25)
        Me.ReadDate.TabIndex = 405
        Me.ReadDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(1, 241)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 18)
        Me.Label14.TabIndex = 404
        Me.Label14.Text = "Time :"
        '
        'ReadTime
        '
        Me.ReadTime.BackColor = System.Drawing.Color.White
        Me.ReadTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReadTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadTime.ForeColor = System.Drawing.Color.Black
        Me.ReadTime.Location = New System.Drawing.Point(10, 261)
        Me.ReadTime.Name = "ReadTime"
        Me.ReadTime.Size = New System.Drawing.Size(134, 25)
        Me.ReadTime.TabIndex = 403
        Me.ReadTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butClearLogData
        '
        Me.butClearLogData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.butClearLogData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.butClearLogData.Location = New System.Drawing.Point(10, 405)
        Me.butClearLogData.Name = "butClearLogData"
        Me.butClearLogData.Size = New System.Drawing.Size(134, 25)
        Me.butClearLogData.TabIndex = 402
        Me.butClearLogData.Text = "Clear Log Data"
        Me.butClearLogData.UseVisualStyleBackColor = False
        '
        'RLYA
        '
        Me.RLYA.BackColor = System.Drawing.Color.White
        Me.RLYA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RLYA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RLYA.ForeColor = System.Drawing.Color.Black
        Me.RLYA.Location = New System.Drawing.Point(10, 213)
        Me.RLYA.Name = "RLYA"
        Me.RLYA.Size = New System.Drawing.Size(134, 25)
        Me.RLYA.TabIndex = 399
        Me.RLYA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label79.Location = New System.Drawing.Point(1, 193)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(60, 18)
        Me.Label79.TabIndex = 398
        Me.Label79.Text = "Relay :"
        '
        'Deg_F
        '
        Me.Deg_F.BackColor = System.Drawing.Color.White
        Me.Deg_F.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Deg_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deg_F.ForeColor = System.Drawing.Color.Black
        Me.Deg_F.Location = New System.Drawing.Point(10, 152)
        Me.Deg_F.Name = "Deg_F"
        Me.Deg_F.Size = New System.Drawing.Size(134, 25)
        Me.Deg_F.TabIndex = 154
        Me.Deg_F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butSyncClock
        '
        Me.butSyncClock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.butSyncClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.butSyncClock.Location = New System.Drawing.Point(10, 357)
        Me.butSyncClock.Name = "butSyncClock"
        Me.butSyncClock.Size = New System.Drawing.Size(134, 25)
        Me.butSyncClock.TabIndex = 397
        Me.butSyncClock.Text = "Sync Clock"
        Me.butSyncClock.UseVisualStyleBackColor = False
        '
        'Deg_C
        '
        Me.Deg_C.BackColor = System.Drawing.Color.White
        Me.Deg_C.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Deg_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Deg_C.ForeColor = System.Drawing.Color.Black
        Me.Deg_C.Location = New System.Drawing.Point(10, 122)
        Me.Deg_C.Name = "Deg_C"
        Me.Deg_C.Size = New System.Drawing.Size(134, 25)
        Me.Deg_C.TabIndex = 153
        Me.Deg_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(1, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 18)
        Me.Label11.TabIndex = 152
        Me.Label11.Text = "Display :"
        '
        'CJ
        '
        Me.CJ.BackColor = System.Drawing.Color.White
        Me.CJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CJ.ForeColor = System.Drawing.Color.Black
        Me.CJ.Location = New System.Drawing.Point(10, 69)
        Me.CJ.Name = "CJ"
        Me.CJ.Size = New System.Drawing.Size(134, 25)
        Me.CJ.TabIndex = 151
        Me.CJ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(1, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 18)
        Me.Label5.TabIndex = 150
        Me.Label5.Text = "Ambient :"
        '
        'Temperature
        '
        Me.Temperature.BackColor = System.Drawing.Color.White
        Me.Temperature.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Temperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Temperature.ForeColor = System.Drawing.Color.Black
        Me.Temperature.Location = New System.Drawing.Point(10, 21)
        Me.Temperature.Name = "Temperature"
        Me.Temperature.Size = New System.Drawing.Size(134, 25)
        Me.Temperature.TabIndex = 149
        Me.Temperature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(1, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 18)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Sensor :"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
    End Sub

End Class
