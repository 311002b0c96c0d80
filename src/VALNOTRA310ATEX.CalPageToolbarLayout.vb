Imports System.IO.Ports
Imports System.IO
Imports System

Partial Public Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA310ATEX))
        'Below part6 began from Inititialise component, but there is too many parts.
        '
        'ButtonPreset0_5mA_1
        '
        Me.ButtonPreset0_5mA_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset0_5mA_1.Location = New System.Drawing.Point(16, 21)
        Me.ButtonPreset0_5mA_1.Name = "ButtonPreset0_5mA_1"
        Me.ButtonPreset0_5mA_1.Size = New System.Drawing.Size(89, 24)
        Me.ButtonPreset0_5mA_1.TabIndex = 220
        Me.ButtonPreset0_5mA_1.Text = "SET4.0mA"
        Me.ButtonPreset0_5mA_1.UseVisualStyleBackColor = False
        '
        'TxtCalData_19_5mA_1
        '
        Me.TxtCalData_19_5mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_19_5mA_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_19_5mA_1.Location = New System.Drawing.Point(314, 51)
        Me.TxtCalData_19_5mA_1.Name = "TxtCalData_19_5mA_1"
        Me.TxtCalData_19_5mA_1.ReadOnly = True
        Me.TxtCalData_19_5mA_1.Size = New System.Drawing.Size(70, 20)
        Me.TxtCalData_19_5mA_1.TabIndex = 148
        '
        'TxtCalData_0_5mA_1
        '
        Me.TxtCalData_0_5mA_1.BackColor = System.Drawing.Color.White
        Me.TxtCalData_0_5mA_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_0_5mA_1.Location = New System.Drawing.Point(314, 21)
        Me.TxtCalData_0_5mA_1.Name = "TxtCalData_0_5mA_1"
        Me.TxtCalData_0_5mA_1.ReadOnly = True
        Me.TxtCalData_0_5mA_1.Size = New System.Drawing.Size(70, 20)
        Me.TxtCalData_0_5mA_1.TabIndex = 147
        '
        'ButtonCal20_0mA_1
        '
        Me.ButtonCal20_0mA_1.BackColor = System.Drawing.Color.PaleGreen
        Me.ButtonCal20_0mA_1.Location = New System.Drawing.Point(219, 49)
        Me.ButtonCal20_0mA_1.Name = "ButtonCal20_0mA_1"
        Me.ButtonCal20_0mA_1.Size = New System.Drawing.Size(89, 24)
        Me.ButtonCal20_0mA_1.TabIndex = 144
        Me.ButtonCal20_0mA_1.Text = "20.0mA CAL"
        Me.ButtonCal20_0mA_1.UseVisualStyleBackColor = False
        '
        'ButtonCal4_0mA_1
        '
        Me.ButtonCal4_0mA_1.BackColor = System.Drawing.Color.Honeydew
        Me.ButtonCal4_0mA_1.Location = New System.Drawing.Point(219, 19)
        Me.ButtonCal4_0mA_1.Name = "ButtonCal4_0mA_1"
        Me.ButtonCal4_0mA_1.Size = New System.Drawing.Size(89, 24)
        Me.ButtonCal4_0mA_1.TabIndex = 143
        Me.ButtonCal4_0mA_1.Text = "4.0 mA CAL"
        Me.ButtonCal4_0mA_1.UseVisualStyleBackColor = False
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(501, 119)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(207, 25)
        Me.ButtonFactoryReset.TabIndex = 232
        Me.ButtonFactoryReset.Text = "Reset Config to factory default"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.TxtCal1000mV_B)
        Me.Panel7.Controls.Add(Me.TxtCal1000mV_A)
        Me.Panel7.Controls.Add(Me.ButtonCal1000mV)
        Me.Panel7.Controls.Add(Me.txtCal_200mV_B)
        Me.Panel7.Controls.Add(Me.txtcal_0mV_B)
        Me.Panel7.Controls.Add(Me.ButtonCal0mV)
        Me.Panel7.Controls.Add(Me.txtCal0m_A)
        Me.Panel7.Controls.Add(Me.textCal200mV_A)
        Me.Panel7.Controls.Add(Me.ButtonCal200mV)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.textCal10000R)
        Me.Panel7.Controls.Add(Me.textCal2000R)
        Me.Panel7.Controls.Add(Me.textCal500R)
        Me.Panel7.Controls.Add(Me.textCal50R)
        Me.Panel7.Controls.Add(Me.ButtonCal10000R)
        Me.Panel7.Controls.Add(Me.ButtonCal2000R)
        Me.Panel7.Controls.Add(Me.ButtonCal500R)
        Me.Panel7.Controls.Add(Me.ButtonCal50R)
        Me.Panel7.Controls.Add(Me.ButtonCalmV)
        Me.Panel7.Controls.Add(Me.ButtonCalResistance)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(4, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(491, 137)
        Me.Panel7.TabIndex = 233
        '
        'TxtCal1000mV_B
        '
        Me.TxtCal1000mV_B.BackColor = System.Drawing.Color.White
        Me.TxtCal1000mV_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCal1000mV_B.Location = New System.Drawing.Point(167, 111)
        Me.TxtCal1000mV_B.Name = "TxtCal1000mV_B"
        Me.TxtCal1000mV_B.Size = New System.Drawing.Size(70, 20)
        Me.TxtCal1000mV_B.TabIndex = 129
        '
        'TxtCal1000mV_A
        '
        Me.TxtCal1000mV_A.BackColor = System.Drawing.Color.White
        Me.TxtCal1000mV_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCal1000mV_A.Location = New System.Drawing.Point(167, 90)
        Me.TxtCal1000mV_A.Name = "TxtCal1000mV_A"
        Me.TxtCal1000mV_A.Size = New System.Drawing.Size(70, 20)
        Me.TxtCal1000mV_A.TabIndex = 128
        '
        'ButtonCal1000mV
        '
        Me.ButtonCal1000mV.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ButtonCal1000mV.Location = New System.Drawing.Point(85, 90)
        Me.ButtonCal1000mV.Name = "ButtonCal1000mV"
        Me.ButtonCal1000mV.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal1000mV.TabIndex = 127
        Me.ButtonCal1000mV.Text = "1000mV"
        Me.ButtonCal1000mV.UseVisualStyleBackColor = False
        '
        'txtCal_200mV_B
        '
        Me.txtCal_200mV_B.BackColor = System.Drawing.Color.White
        Me.txtCal_200mV_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCal_200mV_B.Location = New System.Drawing.Point(167, 66)
        Me.txtCal_200mV_B.Name = "txtCal_200mV_B"
        Me.txtCal_200mV_B.Size = New System.Drawing.Size(70, 20)
        Me.txtCal_200mV_B.TabIndex = 126
        '
        'txtcal_0mV_B
        '
        Me.txtcal_0mV_B.BackColor = System.Drawing.Color.White
        Me.txtcal_0mV_B.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcal_0mV_B.Location = New System.Drawing.Point(167, 23)
        Me.txtcal_0mV_B.Name = "txtcal_0mV_B"
        Me.txtcal_0mV_B.Size = New System.Drawing.Size(70, 20)
        Me.txtcal_0mV_B.TabIndex = 125
        '
        'ButtonCal0mV
        '
        Me.ButtonCal0mV.BackColor = System.Drawing.Color.LightCyan
        Me.ButtonCal0mV.Location = New System.Drawing.Point(86, 0)
        Me.ButtonCal0mV.Name = "ButtonCal0mV"
        Me.ButtonCal0mV.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal0mV.TabIndex = 124
        Me.ButtonCal0mV.Text = "0mV"
        Me.ButtonCal0mV.UseVisualStyleBackColor = False
        '
        'txtCal0m_A
        '
        Me.txtCal0m_A.BackColor = System.Drawing.Color.White
        Me.txtCal0m_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCal0m_A.Location = New System.Drawing.Point(167, 2)
        Me.txtCal0m_A.Name = "txtCal0m_A"
        Me.txtCal0m_A.Size = New System.Drawing.Size(70, 20)
        Me.txtCal0m_A.TabIndex = 123
        '
        'textCal200mV_A
        '
        Me.textCal200mV_A.BackColor = System.Drawing.Color.White
        Me.textCal200mV_A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal200mV_A.Location = New System.Drawing.Point(167, 45)
        Me.textCal200mV_A.Name = "textCal200mV_A"
        Me.textCal200mV_A.Size = New System.Drawing.Size(70, 20)
        Me.textCal200mV_A.TabIndex = 122
        '
        'ButtonCal200mV
        '
        Me.ButtonCal200mV.BackColor = System.Drawing.Color.PowderBlue
        Me.ButtonCal200mV.Location = New System.Drawing.Point(85, 45)
        Me.ButtonCal200mV.Name = "ButtonCal200mV"
        Me.ButtonCal200mV.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal200mV.TabIndex = 121
        Me.ButtonCal200mV.Text = "200mV"
        Me.ButtonCal200mV.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 1)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(45, 16)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = "Input "
        '
        'textCal10000R
        '
        Me.textCal10000R.BackColor = System.Drawing.Color.White
        Me.textCal10000R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal10000R.Location = New System.Drawing.Point(412, 92)
        Me.textCal10000R.Name = "textCal10000R"
        Me.textCal10000R.ReadOnly = True
        Me.textCal10000R.Size = New System.Drawing.Size(70, 20)
        Me.textCal10000R.TabIndex = 119
        '
        'textCal2000R
        '
        Me.textCal2000R.BackColor = System.Drawing.Color.White
        Me.textCal2000R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal2000R.Location = New System.Drawing.Point(412, 62)
        Me.textCal2000R.Name = "textCal2000R"
        Me.textCal2000R.ReadOnly = True
        Me.textCal2000R.Size = New System.Drawing.Size(70, 20)
        Me.textCal2000R.TabIndex = 118
        '
        'textCal500R
        '
        Me.textCal500R.BackColor = System.Drawing.Color.White
        Me.textCal500R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal500R.Location = New System.Drawing.Point(412, 32)
        Me.textCal500R.Name = "textCal500R"
        Me.textCal500R.ReadOnly = True
        Me.textCal500R.Size = New System.Drawing.Size(70, 20)
        Me.textCal500R.TabIndex = 117
        '
        'textCal50R
        '
        Me.textCal50R.BackColor = System.Drawing.Color.White
        Me.textCal50R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal50R.Location = New System.Drawing.Point(412, 4)
        Me.textCal50R.Name = "textCal50R"
        Me.textCal50R.ReadOnly = True
        Me.textCal50R.Size = New System.Drawing.Size(70, 20)
        Me.textCal50R.TabIndex = 116
        '
        'ButtonCal10000R
        '
        Me.ButtonCal10000R.BackColor = System.Drawing.Color.MediumVioletRed
        Me.ButtonCal10000R.Location = New System.Drawing.Point(331, 91)
        Me.ButtonCal10000R.Name = "ButtonCal10000R"
        Me.ButtonCal10000R.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal10000R.TabIndex = 115
        Me.ButtonCal10000R.Text = "10000R"
        Me.ButtonCal10000R.UseVisualStyleBackColor = False
        '
        'ButtonCal2000R
        '
        Me.ButtonCal2000R.BackColor = System.Drawing.Color.PaleVioletRed
        Me.ButtonCal2000R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal2000R.Location = New System.Drawing.Point(331, 61)
        Me.ButtonCal2000R.Name = "ButtonCal2000R"
        Me.ButtonCal2000R.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal2000R.TabIndex = 114
        Me.ButtonCal2000R.Text = "2000R"
        Me.ButtonCal2000R.UseVisualStyleBackColor = False
        '
        'ButtonCal500R
        '
        Me.ButtonCal500R.BackColor = System.Drawing.Color.Pink
        Me.ButtonCal500R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal500R.Location = New System.Drawing.Point(332, 31)
        Me.ButtonCal500R.Name = "ButtonCal500R"
        Me.ButtonCal500R.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal500R.TabIndex = 113
        Me.ButtonCal500R.Text = "500R"
        Me.ButtonCal500R.UseVisualStyleBackColor = False
        '
        'ButtonCal50R
        '
        Me.ButtonCal50R.BackColor = System.Drawing.Color.LavenderBlush
        Me.ButtonCal50R.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal50R.Location = New System.Drawing.Point(332, 3)
        Me.ButtonCal50R.Name = "ButtonCal50R"
        Me.ButtonCal50R.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCal50R.TabIndex = 112
        Me.ButtonCal50R.Text = "50R"
        Me.ButtonCal50R.UseVisualStyleBackColor = False
        '
        'ButtonCalmV
        '
        Me.ButtonCalmV.BackColor = System.Drawing.Color.Azure
        Me.ButtonCalmV.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalmV.Location = New System.Drawing.Point(3, 23)
        Me.ButtonCalmV.Name = "ButtonCalmV"
        Me.ButtonCalmV.Size = New System.Drawing.Size(76, 61)
        Me.ButtonCalmV.TabIndex = 111
        Me.ButtonCalmV.Text = "SET  mV CAL MODE"
        Me.ButtonCalmV.UseVisualStyleBackColor = False
        '
        'ButtonCalResistance
        '
        Me.ButtonCalResistance.BackColor = System.Drawing.Color.LavenderBlush
        Me.ButtonCalResistance.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCalResistance.Location = New System.Drawing.Point(243, 21)
        Me.ButtonCalResistance.Name = "ButtonCalResistance"
        Me.ButtonCalResistance.Size = New System.Drawing.Size(88, 63)
        Me.ButtonCalResistance.TabIndex = 110
        Me.ButtonCalResistance.Text = "SET RESISTANCE CAL MODE"
        Me.ButtonCalResistance.UseVisualStyleBackColor = False
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.ForeColor = System.Drawing.Color.Black
        Me.cmdReadCal.Location = New System.Drawing.Point(827, 91)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(85, 25)
        Me.cmdReadCal.TabIndex = 230
        Me.cmdReadCal.Text = "Read Cal"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.ReadLiveData, Me.ToolStripSeparator11, Me.ButtonPlusSeconds, Me.lblAutoReadSeconds, Me.ButtonMiniusSeconds, Me.ButtonAutoRead, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.Help, Me.Warning, Me.ToolStripSeparator10, Me.Calibration, Me.ToolStripSeparator9, Me.ToolStripSeparator12})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(960, 26)
        Me.ToolStrip1.TabIndex = 291
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welco" & _
            "me screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Image = CType(resources.GetObject("ToolStripButtonWrite.Image"), System.Drawing.Image)
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configurati" & _
            "on to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = CType(resources.GetObject("ToolStripButtonRead.Image"), System.Drawing.Image)
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve confi" & _
            "guration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = CType(resources.GetObject("ToolStripButtonFileSave.Image"), System.Drawing.Image)
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the curr" & _
            "ent configuration to a file."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = CType(resources.GetObject("ToolStripButtonFileLoad.Image"), System.Drawing.Image)
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configu" & _
            "ration file into the editor."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 26)
        '
        'ReadLiveData
        '
        Me.ReadLiveData.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ReadLiveData.Enabled = False
        Me.ReadLiveData.Image = CType(resources.GetObject("ReadLiveData.Image"), System.Drawing.Image)
        Me.ReadLiveData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReadLiveData.Name = "ReadLiveData"
        Me.ReadLiveData.Size = New System.Drawing.Size(23, 23)
        Me.ReadLiveData.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process " & _
            "data from device."
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 26)
        '
        'ButtonPlusSeconds
        '
        Me.ButtonPlusSeconds.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ButtonPlusSeconds.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonPlusSeconds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonPlusSeconds.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPlusSeconds.Image = CType(resources.GetObject("ButtonPlusSeconds.Image"), System.Drawing.Image)
        Me.ButtonPlusSeconds.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonPlusSeconds.Name = "ButtonPlusSeconds"
        Me.ButtonPlusSeconds.Size = New System.Drawing.Size(24, 23)
        Me.ButtonPlusSeconds.Text = "+"
        '
        'lblAutoReadSeconds
        '
        Me.lblAutoReadSeconds.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblAutoReadSeconds.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblAutoReadSeconds.Name = "lblAutoReadSeconds"
        Me.lblAutoReadSeconds.Size = New System.Drawing.Size(64, 23)
        Me.lblAutoReadSeconds.Text = "0 Seconds"
        '
        'ButtonMiniusSeconds
        '
        Me.ButtonMiniusSeconds.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ButtonMiniusSeconds.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonMiniusSeconds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButtonMiniusSeconds.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMiniusSeconds.Image = CType(resources.GetObject("ButtonMiniusSeconds.Image"), System.Drawing.Image)
        Me.ButtonMiniusSeconds.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonMiniusSeconds.Name = "ButtonMiniusSeconds"
        Me.ButtonMiniusSeconds.Size = New System.Drawing.Size(23, 23)
        Me.ButtonMiniusSeconds.Text = "-"
        '
        'ButtonAutoRead
        '
        Me.ButtonAutoRead.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ButtonAutoRead.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonAutoRead.Image = Global.SysaRex.My.Resources.Resources.player4
        Me.ButtonAutoRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonAutoRead.Name = "ButtonAutoRead"
        Me.ButtonAutoRead.Size = New System.Drawing.Size(85, 23)
        Me.ButtonAutoRead.Text = "Auto Read"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButton1WorkingSave
        '
        Me.ToolStripButton1WorkingSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1WorkingSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Size = New System.Drawing.Size(32, 23)
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Te" & _
            "mporarily save the configuration."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temp" & _
            "orarily saved configuration."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 26)
        '
        'Help
        '
        Me.Help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditorGuideToolStripMenuItem})
        Me.Help.Image = CType(resources.GetObject("Help.Image"), System.Drawing.Image)
        Me.Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(29, 23)
        Me.Help.Text = "ToolStripDropDownButton1"
        Me.Help.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document which contains" & _
            " the instructions."
        '
        'EditorGuideToolStripMenuItem
        '
        Me.EditorGuideToolStripMenuItem.Name = "EditorGuideToolStripMenuItem"
        Me.EditorGuideToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.EditorGuideToolStripMenuItem.Text = "Using this software"
        '
        'Warning
        '
        Me.Warning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.Warning.BackColor = System.Drawing.Color.White
        Me.Warning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Warning.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warning.ForeColor = System.Drawing.Color.Red
        Me.Warning.Image = CType(resources.GetObject("Warning.Image"), System.Drawing.Image)
        Me.Warning.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(16, 23)
        Me.Warning.ToolTipText = "Sync device" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The device is out" & _
            " of sync."
        Me.Warning.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 26)
        '
        'Calibration
        '
        Me.Calibration.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Calibration.BackColor = System.Drawing.SystemColors.Control
        Me.Calibration.Image = CType(resources.GetObject("Calibration.Image"), System.Drawing.Image)
        Me.Calibration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Calibration.Name = "Calibration"
        Me.Calibration.Size = New System.Drawing.Size(48, 23)
        Me.Calibration.Text = "CAL"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 26)
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 5000
        '
        'ReadRefreshTimer
        '
        Me.ReadRefreshTimer.Interval = 500
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'DataSet2
        '
        Me.DataSet2.DataSetName = "NewDataSet"
        '
        'VALNOTRA310ATEX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(960, 660)
        Me.Controls.Add(Me.Panel_USB_Connected_Data)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "VALNOTRA310ATEX"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA310ATEX"
        Me.Panel_USB_Connected_Data.ResumeLayout(False)
        Me.PanelLiveData.ResumeLayout(False)
        Me.PanelLiveData.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.Sensor.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.Setpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSensorConfig.ResumeLayout(False)
        Me.PanelSensorConfig.PerformLayout()
        CType(Me.SensorA_Fail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_sensor_b.ResumeLayout(False)
        Me.Panel_sensor_b.PerformLayout()
        CType(Me.SensorB_fail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorOffset_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSensorSelect.ResumeLayout(False)
        Me.PanelSensorSelect.PerformLayout()
        Me.Panel_TC_Select.ResumeLayout(False)
        Me.Panel_TC_Select.PerformLayout()
        CType(Me.FixedCJ_value, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Res_wires.ResumeLayout(False)
        Me.Panel_Res_wires.PerformLayout()
        Me.Panel_RTD_Ohms_Select.ResumeLayout(False)
        Me.Panel_RTD_Ohms_Select.PerformLayout()
        Me.ProcessScaling.ResumeLayout(False)
        Me.PanelProfile.ResumeLayout(False)
        Me.PanelProfile.PerformLayout()
        Me.PanelSegments.ResumeLayout(False)
        Me.PanelSegments.PerformLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelScaling.ResumeLayout(False)
        Me.PanelScaling.PerformLayout()
        CType(Me.ProfileInHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfileInLo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridChannel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTempWizard.ResumeLayout(False)
        Me.PanelTempWizard.PerformLayout()
        Me.Output.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel_Loop_output.ResumeLayout(False)
        Me.Panel_Loop_output.PerformLayout()
        Me.Panel_Loop_Range.ResumeLayout(False)
        Me.Panel_Loop_Range.PerformLayout()
        CType(Me.MinLoopCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxLoopCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Loop_Preset.ResumeLayout(False)
        Me.Panel_Loop_Preset.PerformLayout()
        CType(Me.PresetOutputValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrimOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrimOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PVLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PVHigh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Diagnostics.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.DataLog.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HartInfo.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.cboPollingAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FinalAssyNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TagDateDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TagDateyear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TagDatemonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.lblSerialNumber_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HartSpec.ResumeLayout(False)
        Me.PanelHartInfo.ResumeLayout(False)
        Me.PanelHartInfo.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        CType(Me.EXDevStaBit0PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        CType(Me.EXDevStaBit1PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        CType(Me.EXDevStaBit2PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        CType(Me.EXDevStaBit3PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        CType(Me.EXDevStaBit4PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        CType(Me.EXDevStaBit5PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        CType(Me.EXDevStaBit6PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        CType(Me.EXDevStaBit7PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        CType(Me.DevStaBit0PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        CType(Me.DevStaBit1PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        CType(Me.DevStaBit2PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        CType(Me.DevStaBit3PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        CType(Me.DevStaBit4PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        CType(Me.DevStaBit5PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.DevStaBit6PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.DevStaBit7PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCal.ResumeLayout(False)
        Me.PanelCal.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
  
End Class
