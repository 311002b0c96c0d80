Partial Class DM650LP
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM650LP))
        Me.LabelNumber3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber3.Location = New System.Drawing.Point(492, 130)
        Me.LabelNumber3.Name = "LabelNumber3"
        Me.LabelNumber3.Size = New System.Drawing.Size(30, 20)
        Me.LabelNumber3.TabIndex = 462
        Me.LabelNumber3.Text = "3"
        Me.LabelNumber3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage1
        '
        Me.TextBoxmessage1.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage1.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage1.Location = New System.Drawing.Point(523, 107)
        Me.TextBoxmessage1.MaxLength = 32
        Me.TextBoxmessage1.Name = "TextBoxmessage1"
        Me.TextBoxmessage1.Size = New System.Drawing.Size(401, 20)
        Me.TextBoxmessage1.TabIndex = 461
        '
        'LabelNumber1
        '
        Me.LabelNumber1.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber1.Location = New System.Drawing.Point(492, 84)
        Me.LabelNumber1.Name = "LabelNumber1"
        Me.LabelNumber1.Size = New System.Drawing.Size(30, 20)
        Me.LabelNumber1.TabIndex = 458
        Me.LabelNumber1.Text = "1"
        Me.LabelNumber1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber2
        '
        Me.LabelNumber2.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber2.Location = New System.Drawing.Point(492, 107)
        Me.LabelNumber2.Name = "LabelNumber2"
        Me.LabelNumber2.Size = New System.Drawing.Size(30, 20)
        Me.LabelNumber2.TabIndex = 460
        Me.LabelNumber2.Text = "2"
        Me.LabelNumber2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage0
        '
        Me.TextBoxmessage0.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage0.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage0.Location = New System.Drawing.Point(523, 84)
        Me.TextBoxmessage0.MaxLength = 32
        Me.TextBoxmessage0.Name = "TextBoxmessage0"
        Me.TextBoxmessage0.Size = New System.Drawing.Size(401, 20)
        Me.TextBoxmessage0.TabIndex = 459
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
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(942, 458)
        Me.TabPage1.TabIndex = 6
        Me.TabPage1.Text = "Other Device Options"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.LinkLabelViewOnMaps)
        Me.Panel4.Controls.Add(Me.LinkLabelLongLatSite)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.ButtonWriteCoordianates)
        Me.Panel4.Controls.Add(Me.ButtonGetCoordianates)
        Me.Panel4.Controls.Add(Me.TextBoxLongitude)
        Me.Panel4.Controls.Add(Me.TextBoxLatitude)
        Me.Panel4.Location = New System.Drawing.Point(11, 312)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(916, 133)
        Me.Panel4.TabIndex = 425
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
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(222, 20)
        Me.Label6.TabIndex = 432
        Me.Label6.Text = "Longitude:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.NumericUpDownPassword4)
        Me.Panel5.Controls.Add(Me.NumericUpDownPassword3)
        Me.Panel5.Controls.Add(Me.NumericUpDownPassword2)
        Me.Panel5.Controls.Add(Me.NumericUpDownPassword1)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.Label44)
        Me.Panel5.Location = New System.Drawing.Point(11, 117)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(916, 92)
        Me.Panel5.TabIndex = 423
        '
        'SetPassKeyButton
        '
        Me.SetPassKeyButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetPassKeyButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPassKeyButton.Location = New System.Drawing.Point(743, 21)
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
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(405, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(192, 27)
        Me.Label21.TabIndex = 418
        Me.Label21.Text = "(0-0-0-0) will Disable Passkey"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Controls.Add(Me.Label33)
        Me.Panel6.Controls.Add(Me.Label34)
        Me.Panel6.Location = New System.Drawing.Point(11, 6)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(916, 105)
        Me.Panel6.TabIndex = 422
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
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(146, 25)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(78, 20)
        Me.Label29.TabIndex = 415
        Me.Label29.Text = "Tag:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(146, 62)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(78, 20)
        Me.Label33.TabIndex = 416
        Me.Label33.Text = "Contact:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(3, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(148, 24)
        Me.Label34.TabIndex = 409
        Me.Label34.Text = "Tag && Contact:"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.ReadSetup)
        Me.Panel8.Controls.Add(Me.LabelMaximumDeviceReading)
        Me.Panel8.Controls.Add(Me.Label40)
        Me.Panel8.Controls.Add(Me.clrMaxMin)
        Me.Panel8.Controls.Add(Me.LabelMinDeviceReading)
        Me.Panel8.Controls.Add(Me.Label41)
        Me.Panel8.Location = New System.Drawing.Point(11, 215)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(916, 91)
        Me.Panel8.TabIndex = 421
        '
        'ReadSetup
        '
        Me.ReadSetup.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadSetup.Location = New System.Drawing.Point(683, 8)
        Me.ReadSetup.Name = "ReadSetup"
        Me.ReadSetup.Size = New System.Drawing.Size(207, 26)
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
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(30, 52)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(208, 20)
        Me.Label40.TabIndex = 263
        Me.Label40.Text = "Maximum Input Value:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'clrMaxMin
        '
        Me.clrMaxMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.clrMaxMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clrMaxMin.Location = New System.Drawing.Point(683, 50)
        Me.clrMaxMin.Name = "clrMaxMin"
        Me.clrMaxMin.Size = New System.Drawing.Size(207, 26)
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
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(16, 10)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(222, 20)
        Me.Label41.TabIndex = 261
        Me.Label41.Text = "Minimum Input Value:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonDisplayTest
        '
        Me.ButtonDisplayTest.BackColor = System.Drawing.Color.Orchid
        Me.ButtonDisplayTest.Location = New System.Drawing.Point(531, 14)
        Me.ButtonDisplayTest.Name = "ButtonDisplayTest"
        Me.ButtonDisplayTest.Size = New System.Drawing.Size(122, 26)
        Me.ButtonDisplayTest.TabIndex = 269
        Me.ButtonDisplayTest.Text = "Display Test"
        Me.ButtonDisplayTest.UseVisualStyleBackColor = False
        '
        'DM650LP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1129, 602)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "DM650LP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DM650LP - SMART  PRESSURE  DISPLAY"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelCal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.RelaySelect.ResumeLayout(False)
        Me.RelaySelect.PerformLayout()
        CType(Me.PictureBoxRly1Dia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRlyKeyDia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelrelay.ResumeLayout(False)
        Me.Panelrelay.PerformLayout()
        CType(Me.SetPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeadBand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DisplayOptions.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Sensor.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.PanelFixedIcon.ResumeLayout(False)
        Me.PanelFixedIcon.PerformLayout()
        Me.PanelNullDigits.ResumeLayout(False)
        Me.PanelNullDigits.PerformLayout()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.Preset_mA_value, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSegments.ResumeLayout(False)
        Me.PanelSegments.PerformLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel14.ResumeLayout(False)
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
