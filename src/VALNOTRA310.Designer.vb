Partial Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(449, 8)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(36, 16)
        Me.Label63.TabIndex = 222
        Me.Label63.Text = "S W"
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Controls.Add(Me.txtCalSample_1)
        Me.Panel9.Controls.Add(Me.ButtonPreset19_5mA_1)
        Me.Panel9.Controls.Add(Me.ButtonPreset0_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_19_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_0_5mA_1)
        Me.Panel9.Controls.Add(Me.ButtonCal20_0mA_1)
        Me.Panel9.Controls.Add(Me.ButtonCal4_0mA_1)
        Me.Panel9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(510, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(425, 87)
        Me.Panel9.TabIndex = 231
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 222
        Me.Label2.Text = "Output"
        '
        'txtCalSample_1
        '
        Me.txtCalSample_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalSample_1.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSample_1.ForeColor = System.Drawing.Color.Blue
        Me.txtCalSample_1.Location = New System.Drawing.Point(112, 32)
        Me.txtCalSample_1.Name = "txtCalSample_1"
        Me.txtCalSample_1.Size = New System.Drawing.Size(94, 23)
        Me.txtCalSample_1.TabIndex = 151
        Me.txtCalSample_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPreset19_5mA_1
        '
        Me.ButtonPreset19_5mA_1.BackColor = System.Drawing.Color.PaleGreen
        Me.ButtonPreset19_5mA_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset19_5mA_1.Location = New System.Drawing.Point(16, 51)
        Me.ButtonPreset19_5mA_1.Name = "ButtonPreset19_5mA_1"
        Me.ButtonPreset19_5mA_1.Size = New System.Drawing.Size(89, 24)
        Me.ButtonPreset19_5mA_1.TabIndex = 221
        Me.ButtonPreset19_5mA_1.Text = "SET 20.0mA"
        Me.ButtonPreset19_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonPreset0_5mA_1
        '
        Me.ButtonPreset0_5mA_1.BackColor = System.Drawing.Color.Honeydew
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
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(743, 118)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(192, 25)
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
        Me.Panel7.Size = New System.Drawing.Size(500, 137)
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
        Me.textCal10000R.Location = New System.Drawing.Point(418, 92)
        Me.textCal10000R.Name = "textCal10000R"
        Me.textCal10000R.ReadOnly = True
        Me.textCal10000R.Size = New System.Drawing.Size(70, 20)
        Me.textCal10000R.TabIndex = 119
        '
        'textCal2000R
        '
        Me.textCal2000R.BackColor = System.Drawing.Color.White
        Me.textCal2000R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal2000R.Location = New System.Drawing.Point(418, 64)
        Me.textCal2000R.Name = "textCal2000R"
        Me.textCal2000R.ReadOnly = True
        Me.textCal2000R.Size = New System.Drawing.Size(70, 20)
        Me.textCal2000R.TabIndex = 118
        '
        'textCal500R
        '
        Me.textCal500R.BackColor = System.Drawing.Color.White
        Me.textCal500R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal500R.Location = New System.Drawing.Point(418, 34)
        Me.textCal500R.Name = "textCal500R"
        Me.textCal500R.ReadOnly = True
        Me.textCal500R.Size = New System.Drawing.Size(70, 20)
        Me.textCal500R.TabIndex = 117
        '
        'textCal50R
        '
        Me.textCal50R.BackColor = System.Drawing.Color.White
        Me.textCal50R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textCal50R.Location = New System.Drawing.Point(418, 6)
        Me.textCal50R.Name = "textCal50R"
        Me.textCal50R.ReadOnly = True
        Me.textCal50R.Size = New System.Drawing.Size(70, 20)
        Me.textCal50R.TabIndex = 116
        '
        'ButtonCal10000R
        '
        Me.ButtonCal10000R.BackColor = System.Drawing.Color.MediumVioletRed
        Me.ButtonCal10000R.Location = New System.Drawing.Point(337, 92)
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
        Me.ButtonCal2000R.Location = New System.Drawing.Point(337, 62)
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
        Me.ButtonCal500R.Location = New System.Drawing.Point(337, 32)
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
        Me.ButtonCal50R.Location = New System.Drawing.Point(337, 4)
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
        Me.ButtonCalResistance.Location = New System.Drawing.Point(243, 22)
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
        Me.cmdReadCal.Location = New System.Drawing.Point(849, 91)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(85, 25)
        Me.cmdReadCal.TabIndex = 230
        Me.cmdReadCal.Text = "Read Cal"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'Panel_USB_Connected_Data
        '
        Me.Panel_USB_Connected_Data.BackColor = System.Drawing.Color.White
        Me.Panel_USB_Connected_Data.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_USB_Connected_Data.Controls.Add(Me.PanelLiveData)
        Me.Panel_USB_Connected_Data.Location = New System.Drawing.Point(8, 291)
        Me.Panel_USB_Connected_Data.Name = "Panel_USB_Connected_Data"
        Me.Panel_USB_Connected_Data.Size = New System.Drawing.Size(946, 166)
        Me.Panel_USB_Connected_Data.TabIndex = 290
        '
        'PanelLiveData
        '
        Me.PanelLiveData.BackColor = System.Drawing.Color.White
        Me.PanelLiveData.Controls.Add(Me.lblSlidewireWarning)
        Me.PanelLiveData.Controls.Add(Me.Label46)
        Me.PanelLiveData.Controls.Add(Me.lblLoopOff)
        Me.PanelLiveData.Controls.Add(Me.lblSensorWireError)
        Me.PanelLiveData.Controls.Add(Me.lblLoopStatus)
        Me.PanelLiveData.Controls.Add(Me.txtLoopAdcError)
        Me.PanelLiveData.Controls.Add(Me.lblSensorB)
        Me.PanelLiveData.Controls.Add(Me.lblSensorWireStatus)
        Me.PanelLiveData.Controls.Add(Me.lblmVErrorInfomation)
        Me.PanelLiveData.Controls.Add(Me.Label62)
        Me.PanelLiveData.Controls.Add(Me.SensorB)
        Me.PanelLiveData.Controls.Add(Me.SensorA)
        Me.PanelLiveData.Controls.Add(Me.lblLoopOutput)
        Me.PanelLiveData.Controls.Add(Me.lblProcessVariable)
        Me.PanelLiveData.Controls.Add(Me.lblSensorA)
        Me.PanelLiveData.Controls.Add(Me.lblLoopmA)
        Me.PanelLiveData.Controls.Add(Me.mA_value)
        Me.PanelLiveData.Controls.Add(Me.Percent_out_value)
        Me.PanelLiveData.Controls.Add(Me.PV_value)
        Me.PanelLiveData.Controls.Add(Me.ambient_value)
        Me.PanelLiveData.Controls.Add(Me.ProfileIn)
        Me.PanelLiveData.Controls.Add(Me.lblAmbient)
        Me.PanelLiveData.Controls.Add(Me.lblPreProcess)
        Me.PanelLiveData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelLiveData.Location = New System.Drawing.Point(4, 3)
        Me.PanelLiveData.Name = "PanelLiveData"
        Me.PanelLiveData.Size = New System.Drawing.Size(941, 158)
        Me.PanelLiveData.TabIndex = 1
        '
        'lblSlidewireWarning
        '
        Me.lblSlidewireWarning.AutoSize = True
        Me.lblSlidewireWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlidewireWarning.Location = New System.Drawing.Point(9, 139)
        Me.lblSlidewireWarning.Name = "lblSlidewireWarning"
        Me.lblSlidewireWarning.Size = New System.Drawing.Size(780, 15)
        Me.lblSlidewireWarning.TabIndex = 369
        Me.lblSlidewireWarning.Text = "* No wiper wire brake detect for values above 2 k ohms. If required, shunt slidew" & _
            "ire with 1 k ohm resistor. Burn out limited to (4 to 20) mA range." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblSlidewireWarning.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(55, 50)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(0, 16)
        Me.Label46.TabIndex = 368
        '
        'lblLoopOff
        '
        Me.lblLoopOff.BackColor = System.Drawing.Color.Transparent
        Me.lblLoopOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoopOff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblLoopOff.Location = New System.Drawing.Point(617, 71)
        Me.lblLoopOff.Name = "lblLoopOff"
        Me.lblLoopOff.Size = New System.Drawing.Size(314, 20)
        Me.lblLoopOff.TabIndex = 367
        '
        'lblSensorWireError
        '
        Me.lblSensorWireError.BackColor = System.Drawing.Color.AliceBlue
        Me.lblSensorWireError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSensorWireError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorWireError.ForeColor = System.Drawing.Color.Black
        Me.lblSensorWireError.Location = New System.Drawing.Point(150, 114)
        Me.lblSensorWireError.Name = "lblSensorWireError"
        Me.lblSensorWireError.ReadOnly = True
        Me.lblSensorWireError.Size = New System.Drawing.Size(416, 22)
        Me.lblSensorWireError.TabIndex = 358
        Me.lblSensorWireError.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLoopStatus
        '
        Me.lblLoopStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblLoopStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoopStatus.Location = New System.Drawing.Point(578, 116)
        Me.lblLoopStatus.Name = "lblLoopStatus"
        Me.lblLoopStatus.Size = New System.Drawing.Size(94, 20)
        Me.lblLoopStatus.TabIndex = 360
        Me.lblLoopStatus.Text = "Loop Status:"
        '
        'txtLoopAdcError
        '
        Me.txtLoopAdcError.BackColor = System.Drawing.Color.AliceBlue
        Me.txtLoopAdcError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLoopAdcError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoopAdcError.ForeColor = System.Drawing.Color.Black
        Me.txtLoopAdcError.Location = New System.Drawing.Point(678, 114)
        Me.txtLoopAdcError.Name = "txtLoopAdcError"
        Me.txtLoopAdcError.ReadOnly = True
        Me.txtLoopAdcError.Size = New System.Drawing.Size(252, 22)
        Me.txtLoopAdcError.TabIndex = 361
        Me.txtLoopAdcError.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSensorB
        '
        Me.lblSensorB.AutoSize = True
        Me.lblSensorB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorB.Location = New System.Drawing.Point(55, 51)
        Me.lblSensorB.Name = "lblSensorB"
        Me.lblSensorB.Size = New System.Drawing.Size(132, 16)
        Me.lblSensorB.TabIndex = 270
        Me.lblSensorB.Text = "Sensor B :     (Qv):"
        '
        'lblSensorWireStatus
        '
        Me.lblSensorWireStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblSensorWireStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorWireStatus.Location = New System.Drawing.Point(3, 116)
        Me.lblSensorWireStatus.Name = "lblSensorWireStatus"
        Me.lblSensorWireStatus.Size = New System.Drawing.Size(147, 20)
        Me.lblSensorWireStatus.TabIndex = 357
        Me.lblSensorWireStatus.Text = "Sensor Wire Status:"
        '
        'lblmVErrorInfomation
        '
        Me.lblmVErrorInfomation.BackColor = System.Drawing.Color.Transparent
        Me.lblmVErrorInfomation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmVErrorInfomation.Location = New System.Drawing.Point(6, 94)
        Me.lblmVErrorInfomation.Name = "lblmVErrorInfomation"
        Me.lblmVErrorInfomation.Size = New System.Drawing.Size(276, 20)
        Me.lblmVErrorInfomation.TabIndex = 359
        Me.lblmVErrorInfomation.Text = "(No sensor wire error check in mV mode)"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(147, 3)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(0, 16)
        Me.Label62.TabIndex = 269
        '
        'SensorB
        '
        Me.SensorB.BackColor = System.Drawing.Color.AliceBlue
        Me.SensorB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorB.ForeColor = System.Drawing.Color.Blue
        Me.SensorB.Location = New System.Drawing.Point(56, 69)
        Me.SensorB.Name = "SensorB"
        Me.SensorB.ReadOnly = True
        Me.SensorB.Size = New System.Drawing.Size(150, 22)
        Me.SensorB.TabIndex = 268
        Me.SensorB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SensorA
        '
        Me.SensorA.BackColor = System.Drawing.Color.AliceBlue
        Me.SensorA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorA.ForeColor = System.Drawing.Color.Blue
        Me.SensorA.Location = New System.Drawing.Point(56, 23)
        Me.SensorA.Name = "SensorA"
        Me.SensorA.ReadOnly = True
        Me.SensorA.Size = New System.Drawing.Size(150, 22)
        Me.SensorA.TabIndex = 267
        Me.SensorA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLoopOutput
        '
        Me.lblLoopOutput.AutoSize = True
        Me.lblLoopOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoopOutput.Location = New System.Drawing.Point(439, 5)
        Me.lblLoopOutput.Name = "lblLoopOutput"
        Me.lblLoopOutput.Size = New System.Drawing.Size(112, 16)
        Me.lblLoopOutput.TabIndex = 266
        Me.lblLoopOutput.Text = "Loop Output %:"
        '
        'lblProcessVariable
        '
        Me.lblProcessVariable.AutoSize = True
        Me.lblProcessVariable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessVariable.Location = New System.Drawing.Point(243, 51)
        Me.lblProcessVariable.Name = "lblProcessVariable"
        Me.lblProcessVariable.Size = New System.Drawing.Size(164, 16)
        Me.lblProcessVariable.TabIndex = 265
        Me.lblProcessVariable.Text = "Process Variable (Pv):"
        '
        'lblSensorA
        '
        Me.lblSensorA.AutoSize = True
        Me.lblSensorA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorA.Location = New System.Drawing.Point(54, 5)
        Me.lblSensorA.Name = "lblSensorA"
        Me.lblSensorA.Size = New System.Drawing.Size(131, 16)
        Me.lblSensorA.TabIndex = 264
        Me.lblSensorA.Text = "Sensor A:      (Tv):"
        '
        'lblLoopmA
        '
        Me.lblLoopmA.AutoSize = True
        Me.lblLoopmA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoopmA.Location = New System.Drawing.Point(439, 51)
        Me.lblLoopmA.Name = "lblLoopmA"
        Me.lblLoopmA.Size = New System.Drawing.Size(73, 16)
        Me.lblLoopmA.TabIndex = 262
        Me.lblLoopmA.Text = "Loop mA:"
        '
        'mA_value
        '
        Me.mA_value.BackColor = System.Drawing.Color.AliceBlue
        Me.mA_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mA_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mA_value.ForeColor = System.Drawing.Color.Green
        Me.mA_value.Location = New System.Drawing.Point(442, 69)
        Me.mA_value.Name = "mA_value"
        Me.mA_value.ReadOnly = True
        Me.mA_value.Size = New System.Drawing.Size(150, 22)
        Me.mA_value.TabIndex = 261
        Me.mA_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Percent_out_value
        '
        Me.Percent_out_value.BackColor = System.Drawing.Color.AliceBlue
        Me.Percent_out_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Percent_out_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Percent_out_value.ForeColor = System.Drawing.Color.Green
        Me.Percent_out_value.Location = New System.Drawing.Point(442, 23)
        Me.Percent_out_value.Name = "Percent_out_value"
        Me.Percent_out_value.ReadOnly = True
        Me.Percent_out_value.Size = New System.Drawing.Size(150, 22)
        Me.Percent_out_value.TabIndex = 260
        Me.Percent_out_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PV_value
        '
        Me.PV_value.BackColor = System.Drawing.Color.AliceBlue
        Me.PV_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PV_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PV_value.ForeColor = System.Drawing.Color.Red
        Me.PV_value.Location = New System.Drawing.Point(244, 69)
        Me.PV_value.Name = "PV_value"
        Me.PV_value.ReadOnly = True
        Me.PV_value.Size = New System.Drawing.Size(150, 22)
        Me.PV_value.TabIndex = 258
        Me.PV_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ambient_value
        '
        Me.ambient_value.BackColor = System.Drawing.Color.AliceBlue
        Me.ambient_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ambient_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ambient_value.ForeColor = System.Drawing.Color.Black
        Me.ambient_value.Location = New System.Drawing.Point(620, 23)
        Me.ambient_value.Name = "ambient_value"
        Me.ambient_value.ReadOnly = True
        Me.ambient_value.Size = New System.Drawing.Size(150, 22)
        Me.ambient_value.TabIndex = 257
        Me.ambient_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProfileIn
        '
        Me.ProfileIn.BackColor = System.Drawing.Color.AliceBlue
        Me.ProfileIn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileIn.ForeColor = System.Drawing.Color.Blue
        Me.ProfileIn.Location = New System.Drawing.Point(244, 23)
        Me.ProfileIn.Name = "ProfileIn"
        Me.ProfileIn.ReadOnly = True
        Me.ProfileIn.Size = New System.Drawing.Size(150, 22)
        Me.ProfileIn.TabIndex = 256
        Me.ProfileIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAmbient
        '
        Me.lblAmbient.AutoSize = True
        Me.lblAmbient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmbient.Location = New System.Drawing.Point(617, 5)
        Me.lblAmbient.Name = "lblAmbient"
        Me.lblAmbient.Size = New System.Drawing.Size(137, 16)
        Me.lblAmbient.TabIndex = 255
        Me.lblAmbient.Text = "Cold Junction (Sv):"
        '
        'lblPreProcess
        '
        Me.lblPreProcess.AutoSize = True
        Me.lblPreProcess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreProcess.Location = New System.Drawing.Point(241, 5)
        Me.lblPreProcess.Name = "lblPreProcess"
        Me.lblPreProcess.Size = New System.Drawing.Size(97, 16)
        Me.lblPreProcess.TabIndex = 254
        Me.lblPreProcess.Text = "Pre Process:"
        '
        'lblTranaducerSerialNumber
        '
        Me.lblTranaducerSerialNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblTranaducerSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTranaducerSerialNumber.Location = New System.Drawing.Point(12, 122)
        Me.lblTranaducerSerialNumber.Name = "lblTranaducerSerialNumber"
        Me.lblTranaducerSerialNumber.Size = New System.Drawing.Size(204, 20)
        Me.lblTranaducerSerialNumber.TabIndex = 362
        Me.lblTranaducerSerialNumber.Text = "Transducer Serial Number:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'DataSet2
        '
        Me.DataSet2.DataSetName = "NewDataSet"
        '
        'DataLog
        '
        Me.DataLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DataLog.Controls.Add(Me.Panel14)
        Me.DataLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.DataLog.Location = New System.Drawing.Point(4, 28)
        Me.DataLog.Name = "DataLog"
        Me.DataLog.Size = New System.Drawing.Size(946, 229)
        Me.DataLog.TabIndex = 9
        Me.DataLog.Text = "Diagnostics Log"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.Label5)
        Me.Panel14.Controls.Add(Me.CboDataLogRate)
        Me.Panel14.Controls.Add(Me.lblDataLog)
        Me.Panel14.Controls.Add(Me.ClearLoggedData)
        Me.Panel14.Controls.Add(Me.lblLogRate)
        Me.Panel14.Controls.Add(Me.DataGrid)
        Me.Panel14.Controls.Add(Me.ButtonReadLog)
        Me.Panel14.Location = New System.Drawing.Point(4, 3)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(935, 219)
        Me.Panel14.TabIndex = 345
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(279, 16)
        Me.Label5.TabIndex = 347
        Me.Label5.Text = "Note :- Log points are not time stamped"
        '
        'CboDataLogRate
        '
        Me.CboDataLogRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDataLogRate.FormattingEnabled = True
        Me.CboDataLogRate.Items.AddRange(New Object() {"5 Seconds", "15 Seconds", "30 Seconds", "1 Min", "2 Min", "5 Min", "10 Min", "20 Min", "30 Min", "60 Min"})
        Me.CboDataLogRate.Location = New System.Drawing.Point(530, 6)
        Me.CboDataLogRate.Name = "CboDataLogRate"
        Me.CboDataLogRate.Size = New System.Drawing.Size(141, 24)
        Me.CboDataLogRate.TabIndex = 346
        '
        'lblDataLog
        '
        Me.lblDataLog.BackColor = System.Drawing.Color.Transparent
        Me.lblDataLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataLog.ForeColor = System.Drawing.Color.Black
        Me.lblDataLog.Location = New System.Drawing.Point(8, 9)
        Me.lblDataLog.Name = "lblDataLog"
        Me.lblDataLog.Size = New System.Drawing.Size(279, 20)
        Me.lblDataLog.TabIndex = 344
        Me.lblDataLog.Text = "Diagnostics Log:"
        '
        'ClearLoggedData
        '
        Me.ClearLoggedData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClearLoggedData.Location = New System.Drawing.Point(693, 5)
        Me.ClearLoggedData.Name = "ClearLoggedData"
        Me.ClearLoggedData.Size = New System.Drawing.Size(118, 25)
        Me.ClearLoggedData.TabIndex = 342
        Me.ClearLoggedData.Text = "Start New Log"
        Me.ClearLoggedData.UseVisualStyleBackColor = False
        '
        'lblLogRate
        '
        Me.lblLogRate.BackColor = System.Drawing.Color.Transparent
        Me.lblLogRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogRate.Location = New System.Drawing.Point(446, 9)
        Me.lblLogRate.Name = "lblLogRate"
        Me.lblLogRate.Size = New System.Drawing.Size(78, 20)
        Me.lblLogRate.TabIndex = 343
        Me.lblLogRate.Text = "Log Rate:"
        '
        'DataGrid
        '
        Me.DataGrid.AllowUserToAddRows = False
        Me.DataGrid.AllowUserToDeleteRows = False
        Me.DataGrid.AllowUserToResizeColumns = False
        Me.DataGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid.CausesValidation = False
        Me.DataGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGrid.Location = New System.Drawing.Point(6, 36)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.ReadOnly = True
        Me.DataGrid.RowHeadersVisible = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGrid.Size = New System.Drawing.Size(921, 143)
        Me.DataGrid.TabIndex = 1
        '
        'ButtonReadLog
        '
        Me.ButtonReadLog.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonReadLog.Location = New System.Drawing.Point(835, 5)
        Me.ButtonReadLog.Name = "ButtonReadLog"
        Me.ButtonReadLog.Size = New System.Drawing.Size(91, 25)
        Me.ButtonReadLog.TabIndex = 341
        Me.ButtonReadLog.Text = "Read Log"
        Me.ButtonReadLog.UseVisualStyleBackColor = False
        '
        'Diagnostics
        '
        Me.Diagnostics.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Diagnostics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Diagnostics.Controls.Add(Me.Panel17)
        Me.Diagnostics.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Diagnostics.Location = New System.Drawing.Point(4, 28)
        Me.Diagnostics.Name = "Diagnostics"
        Me.Diagnostics.Size = New System.Drawing.Size(946, 229)
        Me.Diagnostics.TabIndex = 8
        Me.Diagnostics.Text = "Diagnostics"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.TxtMaxPV)
        Me.Panel17.Controls.Add(Me.TxtMinPV)
        Me.Panel17.Controls.Add(Me.SaveAllDataToPC)
        Me.Panel17.Controls.Add(Me.LblCalDate)
        Me.Panel17.Controls.Add(Me.ButtonResetCalDate)
        Me.Panel17.Controls.Add(Me.ButtonResetOperationData)
        Me.Panel17.Controls.Add(Me.lblCalibration)
        Me.Panel17.Controls.Add(Me.txtCalBy)
        Me.Panel17.Controls.Add(Me.lblCalBy)
        Me.Panel17.Controls.Add(Me.txtCalCertNumber)
        Me.Panel17.Controls.Add(Me.lblCalCertNumber)
        Me.Panel17.Controls.Add(Me.lblCalDate_1)
        Me.Panel17.Controls.Add(Me.lblHistoryUnits)
        Me.Panel17.Controls.Add(Me.lblMinPvValue)
        Me.Panel17.Controls.Add(Me.lblMaxPvValue)
        Me.Panel17.Controls.Add(Me.TxtOperationTime)
        Me.Panel17.Controls.Add(Me.lblOperationFromCalibration)
        Me.Panel17.Controls.Add(Me.lblOperationTimeFromManufacture)
        Me.Panel17.Controls.Add(Me.lblOperationData)
        Me.Panel17.Controls.Add(Me.TxtTotalOperationTime)
        Me.Panel17.Controls.Add(Me.ButtonReadHistory)
        Me.Panel17.Controls.Add(Me.Panel32)
        Me.Panel17.Location = New System.Drawing.Point(8, 3)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(927, 221)
        Me.Panel17.TabIndex = 346
        '
        'TxtMaxPV
        '
        Me.TxtMaxPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMaxPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMaxPV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMaxPV.ForeColor = System.Drawing.Color.Black
        Me.TxtMaxPV.Location = New System.Drawing.Point(577, 37)
        Me.TxtMaxPV.Name = "TxtMaxPV"
        Me.TxtMaxPV.ReadOnly = True
        Me.TxtMaxPV.Size = New System.Drawing.Size(172, 22)
        Me.TxtMaxPV.TabIndex = 353
        Me.TxtMaxPV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMinPV
        '
        Me.TxtMinPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMinPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMinPV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMinPV.ForeColor = System.Drawing.Color.Black
        Me.TxtMinPV.Location = New System.Drawing.Point(228, 37)
        Me.TxtMinPV.Name = "TxtMinPV"
        Me.TxtMinPV.ReadOnly = True
        Me.TxtMinPV.Size = New System.Drawing.Size(144, 22)
        Me.TxtMinPV.TabIndex = 352
        Me.TxtMinPV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SaveAllDataToPC
        '
        Me.SaveAllDataToPC.BackColor = System.Drawing.SystemColors.Control
        Me.SaveAllDataToPC.Location = New System.Drawing.Point(812, 154)
        Me.SaveAllDataToPC.Name = "SaveAllDataToPC"
        Me.SaveAllDataToPC.Size = New System.Drawing.Size(109, 60)
        Me.SaveAllDataToPC.TabIndex = 390
        Me.SaveAllDataToPC.Text = "Save Transducer Data to File"
        Me.SaveAllDataToPC.UseVisualStyleBackColor = False
        '
        'LblCalDate
        '
        Me.LblCalDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LblCalDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCalDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCalDate.ForeColor = System.Drawing.Color.Black
        Me.LblCalDate.Location = New System.Drawing.Point(113, 154)
        Me.LblCalDate.Name = "LblCalDate"
        Me.LblCalDate.ReadOnly = True
        Me.LblCalDate.Size = New System.Drawing.Size(106, 22)
        Me.LblCalDate.TabIndex = 389
        Me.LblCalDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonResetCalDate
        '
        Me.ButtonResetCalDate.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonResetCalDate.Location = New System.Drawing.Point(546, 154)
        Me.ButtonResetCalDate.Name = "ButtonResetCalDate"
        Me.ButtonResetCalDate.Size = New System.Drawing.Size(111, 60)
        Me.ButtonResetCalDate.TabIndex = 388
        Me.ButtonResetCalDate.Text = "Set Calibration Data"
        Me.ButtonResetCalDate.UseVisualStyleBackColor = False
        '
        'ButtonResetOperationData
        '
        Me.ButtonResetOperationData.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonResetOperationData.Location = New System.Drawing.Point(673, 3)
        Me.ButtonResetOperationData.Name = "ButtonResetOperationData"
        Me.ButtonResetOperationData.Size = New System.Drawing.Size(248, 28)
        Me.ButtonResetOperationData.TabIndex = 387
        Me.ButtonResetOperationData.Text = "Reset Max / Min"
        Me.ButtonResetOperationData.UseVisualStyleBackColor = False
        '
        'lblCalibration
        '
        Me.lblCalibration.BackColor = System.Drawing.Color.Transparent
        Me.lblCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalibration.ForeColor = System.Drawing.Color.Black
        Me.lblCalibration.Location = New System.Drawing.Point(1, 107)
        Me.lblCalibration.Name = "lblCalibration"
        Me.lblCalibration.Size = New System.Drawing.Size(108, 20)
        Me.lblCalibration.TabIndex = 386
        Me.lblCalibration.Text = "Calibration:"
        '
        'txtCalBy
        '
        Me.txtCalBy.BackColor = System.Drawing.Color.White
        Me.txtCalBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalBy.ForeColor = System.Drawing.Color.Black
        Me.txtCalBy.Location = New System.Drawing.Point(340, 192)
        Me.txtCalBy.MaxLength = 16
        Me.txtCalBy.Name = "txtCalBy"
        Me.txtCalBy.Size = New System.Drawing.Size(200, 22)
        Me.txtCalBy.TabIndex = 385
        Me.txtCalBy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCalBy
        '
        Me.lblCalBy.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.lblCalBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalBy.Location = New System.Drawing.Point(231, 194)
        Me.lblCalBy.Name = "lblCalBy"
        Me.lblCalBy.Size = New System.Drawing.Size(103, 20)
        Me.lblCalBy.TabIndex = 384
        Me.lblCalBy.Text = "Calibrated By:"
        '
        'txtCalCertNumber
        '
        Me.txtCalCertNumber.BackColor = System.Drawing.Color.White
        Me.txtCalCertNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalCertNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalCertNumber.ForeColor = System.Drawing.Color.Black
        Me.txtCalCertNumber.Location = New System.Drawing.Point(340, 154)
        Me.txtCalCertNumber.MaxLength = 16
        Me.txtCalCertNumber.Name = "txtCalCertNumber"
        Me.txtCalCertNumber.Size = New System.Drawing.Size(200, 22)
        Me.txtCalCertNumber.TabIndex = 383
        Me.txtCalCertNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCalCertNumber
        '
        Me.lblCalCertNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.lblCalCertNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalCertNumber.Location = New System.Drawing.Point(231, 156)
        Me.lblCalCertNumber.Name = "lblCalCertNumber"
        Me.lblCalCertNumber.Size = New System.Drawing.Size(110, 20)
        Me.lblCalCertNumber.TabIndex = 382
        Me.lblCalCertNumber.Text = "Cal Cert Number:"
        '
        'lblCalDate_1
        '
        Me.lblCalDate_1.BackColor = System.Drawing.Color.Transparent
        Me.lblCalDate_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalDate_1.Location = New System.Drawing.Point(1, 156)
        Me.lblCalDate_1.Name = "lblCalDate_1"
        Me.lblCalDate_1.Size = New System.Drawing.Size(64, 20)
        Me.lblCalDate_1.TabIndex = 380
        Me.lblCalDate_1.Text = "Cal Date:"
        '
        'lblHistoryUnits
        '
        Me.lblHistoryUnits.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
