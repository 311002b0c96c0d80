Partial Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA310))
        Me.lblHistoryUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHistoryUnits.ForeColor = System.Drawing.Color.Black
        Me.lblHistoryUnits.Location = New System.Drawing.Point(751, 39)
        Me.lblHistoryUnits.Name = "lblHistoryUnits"
        Me.lblHistoryUnits.Size = New System.Drawing.Size(161, 20)
        Me.lblHistoryUnits.TabIndex = 356
        Me.lblHistoryUnits.Text = "Units   °C"
        '
        'lblMinPvValue
        '
        Me.lblMinPvValue.BackColor = System.Drawing.Color.Transparent
        Me.lblMinPvValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinPvValue.Location = New System.Drawing.Point(26, 39)
        Me.lblMinPvValue.Name = "lblMinPvValue"
        Me.lblMinPvValue.Size = New System.Drawing.Size(193, 20)
        Me.lblMinPvValue.TabIndex = 355
        Me.lblMinPvValue.Text = "Min Process Variable Value :"
        '
        'lblMaxPvValue
        '
        Me.lblMaxPvValue.BackColor = System.Drawing.Color.Transparent
        Me.lblMaxPvValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxPvValue.Location = New System.Drawing.Point(378, 39)
        Me.lblMaxPvValue.Name = "lblMaxPvValue"
        Me.lblMaxPvValue.Size = New System.Drawing.Size(193, 20)
        Me.lblMaxPvValue.TabIndex = 354
        Me.lblMaxPvValue.Text = "Max Process Variable Value :"
        '
        'TxtOperationTime
        '
        Me.TxtOperationTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtOperationTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOperationTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOperationTime.ForeColor = System.Drawing.Color.Black
        Me.TxtOperationTime.Location = New System.Drawing.Point(228, 125)
        Me.TxtOperationTime.Name = "TxtOperationTime"
        Me.TxtOperationTime.ReadOnly = True
        Me.TxtOperationTime.Size = New System.Drawing.Size(521, 22)
        Me.TxtOperationTime.TabIndex = 349
        Me.TxtOperationTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOperationFromCalibration
        '
        Me.lblOperationFromCalibration.BackColor = System.Drawing.Color.Transparent
        Me.lblOperationFromCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperationFromCalibration.Location = New System.Drawing.Point(1, 127)
        Me.lblOperationFromCalibration.Name = "lblOperationFromCalibration"
        Me.lblOperationFromCalibration.Size = New System.Drawing.Size(204, 20)
        Me.lblOperationFromCalibration.TabIndex = 348
        Me.lblOperationFromCalibration.Text = "Operation Time from Calibration:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblOperationTimeFromManufacture
        '
        Me.lblOperationTimeFromManufacture.BackColor = System.Drawing.Color.Transparent
        Me.lblOperationTimeFromManufacture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperationTimeFromManufacture.Location = New System.Drawing.Point(1, 75)
        Me.lblOperationTimeFromManufacture.Name = "lblOperationTimeFromManufacture"
        Me.lblOperationTimeFromManufacture.Size = New System.Drawing.Size(220, 20)
        Me.lblOperationTimeFromManufacture.TabIndex = 347
        Me.lblOperationTimeFromManufacture.Text = "Operation Time from Manufacture:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblOperationData
        '
        Me.lblOperationData.BackColor = System.Drawing.Color.Transparent
        Me.lblOperationData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperationData.ForeColor = System.Drawing.Color.Black
        Me.lblOperationData.Location = New System.Drawing.Point(1, 9)
        Me.lblOperationData.Name = "lblOperationData"
        Me.lblOperationData.Size = New System.Drawing.Size(146, 20)
        Me.lblOperationData.TabIndex = 346
        Me.lblOperationData.Text = "Operation Data:"
        '
        'TxtTotalOperationTime
        '
        Me.TxtTotalOperationTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalOperationTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotalOperationTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalOperationTime.ForeColor = System.Drawing.Color.Black
        Me.TxtTotalOperationTime.Location = New System.Drawing.Point(228, 73)
        Me.TxtTotalOperationTime.Name = "TxtTotalOperationTime"
        Me.TxtTotalOperationTime.ReadOnly = True
        Me.TxtTotalOperationTime.Size = New System.Drawing.Size(521, 22)
        Me.TxtTotalOperationTime.TabIndex = 344
        Me.TxtTotalOperationTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonReadHistory
        '
        Me.ButtonReadHistory.BackColor = System.Drawing.Color.Honeydew
        Me.ButtonReadHistory.Location = New System.Drawing.Point(679, 154)
        Me.ButtonReadHistory.Name = "ButtonReadHistory"
        Me.ButtonReadHistory.Size = New System.Drawing.Size(111, 60)
        Me.ButtonReadHistory.TabIndex = 345
        Me.ButtonReadHistory.Text = "Refresh"
        Me.ButtonReadHistory.UseVisualStyleBackColor = False
        '
        'Panel32
        '
        Me.Panel32.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Panel32.Location = New System.Drawing.Point(225, 149)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(576, 67)
        Me.Panel32.TabIndex = 392
        '
        'HartSpec
        '
        Me.HartSpec.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.HartSpec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HartSpec.Controls.Add(Me.PanelHartInfo)
        Me.HartSpec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HartSpec.Location = New System.Drawing.Point(4, 28)
        Me.HartSpec.Name = "HartSpec"
        Me.HartSpec.Size = New System.Drawing.Size(946, 229)
        Me.HartSpec.TabIndex = 7
        Me.HartSpec.Text = "Hart Info/Flags"
        '
        'PanelHartInfo
        '
        Me.PanelHartInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelHartInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHartInfo.Controls.Add(Me.Label3)
        Me.PanelHartInfo.Controls.Add(Me.Label1)
        Me.PanelHartInfo.Controls.Add(Me.PictureBox2)
        Me.PanelHartInfo.Controls.Add(Me.PictureBox1)
        Me.PanelHartInfo.Controls.Add(Me.NoPreAmblesResponce)
        Me.PanelHartInfo.Controls.Add(Me.lblNoPreAmblesRepsonce)
        Me.PanelHartInfo.Controls.Add(Me.Panel13)
        Me.PanelHartInfo.Controls.Add(Me.Panel11)
        Me.PanelHartInfo.Controls.Add(Me.lblHartDevicSpec)
        Me.PanelHartInfo.Controls.Add(Me.NoPreAmblesRequest)
        Me.PanelHartInfo.Controls.Add(Me.lblUnqID)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoUnqID)
        Me.PanelHartInfo.Controls.Add(Me.lblDeviceProfile)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoDeviceProfile)
        Me.PanelHartInfo.Controls.Add(Me.lblExtdDistrID)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoExtdLblDistID)
        Me.PanelHartInfo.Controls.Add(Me.lblExtdManID)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoExtdManfrID)
        Me.PanelHartInfo.Controls.Add(Me.lblextDevStatus)
        Me.PanelHartInfo.Controls.Add(Me.lblExtdDeviceStatus)
        Me.PanelHartInfo.Controls.Add(Me.lblConfigChange)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoConfigChange)
        Me.PanelHartInfo.Controls.Add(Me.lblMaxVar)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoMaxVar)
        Me.PanelHartInfo.Controls.Add(Me.lblID_2)
        Me.PanelHartInfo.Controls.Add(Me.lblID_1)
        Me.PanelHartInfo.Controls.Add(Me.lblID_0)
        Me.PanelHartInfo.Controls.Add(Me.lblinfodeviceID_2)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoNoPreAmbles)
        Me.PanelHartInfo.Controls.Add(Me.lblinfodeviceID_1)
        Me.PanelHartInfo.Controls.Add(Me.lblinfodeviceID_0)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoHardRev)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoDeviceRev)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoSoftRev)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoHartRev)
        Me.PanelHartInfo.Controls.Add(Me.lblShortDeviceID)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoShortID)
        Me.PanelHartInfo.Controls.Add(Me.lblDevRev)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoManftID)
        Me.PanelHartInfo.Controls.Add(Me.lblManfID)
        Me.PanelHartInfo.Controls.Add(Me.lblSoftWareRev)
        Me.PanelHartInfo.Controls.Add(Me.lblHartVersion)
        Me.PanelHartInfo.Controls.Add(Me.lblHardwareRev)
        Me.PanelHartInfo.ForeColor = System.Drawing.Color.Black
        Me.PanelHartInfo.Location = New System.Drawing.Point(6, 3)
        Me.PanelHartInfo.Name = "PanelHartInfo"
        Me.PanelHartInfo.Size = New System.Drawing.Size(932, 222)
        Me.PanelHartInfo.TabIndex = 289
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(316, 191)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 16)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "= Off"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(316, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 16)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "= On"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.SysaRex.My.Resources.Resources.stateoff
        Me.PictureBox2.Location = New System.Drawing.Point(292, 189)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 81
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.SysaRex.My.Resources.Resources.stateon
        Me.PictureBox1.Location = New System.Drawing.Point(292, 165)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 78
        Me.PictureBox1.TabStop = False
        '
        'NoPreAmblesResponce
        '
        Me.NoPreAmblesResponce.AutoSize = True
        Me.NoPreAmblesResponce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoPreAmblesResponce.ForeColor = System.Drawing.Color.Black
        Me.NoPreAmblesResponce.Location = New System.Drawing.Point(342, 117)
        Me.NoPreAmblesResponce.Name = "NoPreAmblesResponce"
        Me.NoPreAmblesResponce.Size = New System.Drawing.Size(31, 13)
        Me.NoPreAmblesResponce.TabIndex = 72
        Me.NoPreAmblesResponce.Text = "????"
        '
        'lblNoPreAmblesRepsonce
        '
        Me.lblNoPreAmblesRepsonce.AutoSize = True
        Me.lblNoPreAmblesRepsonce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoPreAmblesRepsonce.Location = New System.Drawing.Point(198, 117)
        Me.lblNoPreAmblesRepsonce.Name = "lblNoPreAmblesRepsonce"
        Me.lblNoPreAmblesRepsonce.Size = New System.Drawing.Size(138, 13)
        Me.lblNoPreAmblesRepsonce.TabIndex = 71
        Me.lblNoPreAmblesRepsonce.Text = "No of PreAmbles Responce"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Panel24)
        Me.Panel13.Controls.Add(Me.Panel25)
        Me.Panel13.Controls.Add(Me.Panel26)
        Me.Panel13.Controls.Add(Me.Panel27)
        Me.Panel13.Controls.Add(Me.Panel28)
        Me.Panel13.Controls.Add(Me.Panel29)
        Me.Panel13.Controls.Add(Me.Panel30)
        Me.Panel13.Controls.Add(Me.Panel31)
        Me.Panel13.Controls.Add(Me.lblExtendedDevStatus)
        Me.Panel13.Location = New System.Drawing.Point(657, 3)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(272, 214)
        Me.Panel13.TabIndex = 70
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.Transparent
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Controls.Add(Me.lblMaintenaceRequired)
        Me.Panel24.Controls.Add(Me.EXDevStaBit0PicBox)
        Me.Panel24.Location = New System.Drawing.Point(0, 184)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(272, 24)
        Me.Panel24.TabIndex = 91
        '
        'lblMaintenaceRequired
        '
        Me.lblMaintenaceRequired.AutoSize = True
        Me.lblMaintenaceRequired.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblMaintenaceRequired.Enabled = False
        Me.lblMaintenaceRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaintenaceRequired.ForeColor = System.Drawing.Color.Gray
        Me.lblMaintenaceRequired.Location = New System.Drawing.Point(0, 0)
        Me.lblMaintenaceRequired.Name = "lblMaintenaceRequired"
        Me.lblMaintenaceRequired.Size = New System.Drawing.Size(231, 13)
        Me.lblMaintenaceRequired.TabIndex = 87
        Me.lblMaintenaceRequired.Text = "Maintenance Required (Not supported):"
        '
        'EXDevStaBit0PicBox
        '
        Me.EXDevStaBit0PicBox.Image = CType(resources.GetObject("EXDevStaBit0PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit0PicBox.Location = New System.Drawing.Point(233, 1)
        Me.EXDevStaBit0PicBox.Name = "EXDevStaBit0PicBox"
        Me.EXDevStaBit0PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit0PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit0PicBox.TabIndex = 86
        Me.EXDevStaBit0PicBox.TabStop = False
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.Transparent
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.Controls.Add(Me.lblDeviceVariableAlert)
        Me.Panel25.Controls.Add(Me.EXDevStaBit1PicBox)
        Me.Panel25.Location = New System.Drawing.Point(0, 160)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(272, 24)
        Me.Panel25.TabIndex = 90
        '
        'lblDeviceVariableAlert
        '
        Me.lblDeviceVariableAlert.AutoSize = True
        Me.lblDeviceVariableAlert.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDeviceVariableAlert.Location = New System.Drawing.Point(0, 0)
        Me.lblDeviceVariableAlert.Name = "lblDeviceVariableAlert"
        Me.lblDeviceVariableAlert.Size = New System.Drawing.Size(164, 16)
        Me.lblDeviceVariableAlert.TabIndex = 86
        Me.lblDeviceVariableAlert.Text = "Device Variable Alert :"
        '
        'EXDevStaBit1PicBox
        '
        Me.EXDevStaBit1PicBox.Image = CType(resources.GetObject("EXDevStaBit1PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit1PicBox.Location = New System.Drawing.Point(233, 1)
        Me.EXDevStaBit1PicBox.Name = "EXDevStaBit1PicBox"
        Me.EXDevStaBit1PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit1PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit1PicBox.TabIndex = 85
        Me.EXDevStaBit1PicBox.TabStop = False
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.Transparent
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel26.Controls.Add(Me.lblOutsideTempRange)
        Me.Panel26.Controls.Add(Me.EXDevStaBit2PicBox)
        Me.Panel26.Location = New System.Drawing.Point(0, 136)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(272, 24)
        Me.Panel26.TabIndex = 89
        '
        'lblOutsideTempRange
        '
        Me.lblOutsideTempRange.AutoSize = True
        Me.lblOutsideTempRange.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblOutsideTempRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutsideTempRange.Location = New System.Drawing.Point(0, 0)
        Me.lblOutsideTempRange.Name = "lblOutsideTempRange"
        Me.lblOutsideTempRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOutsideTempRange.Size = New System.Drawing.Size(219, 13)
        Me.lblOutsideTempRange.TabIndex = 85
        Me.lblOutsideTempRange.Text = "Outside Ambient Temperature Range:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'EXDevStaBit2PicBox
        '
        Me.EXDevStaBit2PicBox.Image = CType(resources.GetObject("EXDevStaBit2PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit2PicBox.Location = New System.Drawing.Point(233, 1)
        Me.EXDevStaBit2PicBox.Name = "EXDevStaBit2PicBox"
        Me.EXDevStaBit2PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit2PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit2PicBox.TabIndex = 84
        Me.EXDevStaBit2PicBox.TabStop = False
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.Transparent
        Me.Panel27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel27.Controls.Add(Me.lblSensorIsolated)
        Me.Panel27.Controls.Add(Me.EXDevStaBit3PicBox)
        Me.Panel27.Location = New System.Drawing.Point(0, 112)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(272, 24)
        Me.Panel27.TabIndex = 88
        '
        'lblSensorIsolated
        '
        Me.lblSensorIsolated.AutoSize = True
        Me.lblSensorIsolated.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSensorIsolated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorIsolated.Location = New System.Drawing.Point(0, 0)
        Me.lblSensorIsolated.Name = "lblSensorIsolated"
        Me.lblSensorIsolated.Size = New System.Drawing.Size(227, 15)
        Me.lblSensorIsolated.TabIndex = 84
        Me.lblSensorIsolated.Text = "Sensor Isolated, signal (TV) Fixed:"
        '
        'EXDevStaBit3PicBox
        '
        Me.EXDevStaBit3PicBox.Image = CType(resources.GetObject("EXDevStaBit3PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit3PicBox.Location = New System.Drawing.Point(233, 1)
        Me.EXDevStaBit3PicBox.Name = "EXDevStaBit3PicBox"
        Me.EXDevStaBit3PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit3PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit3PicBox.TabIndex = 83
        Me.EXDevStaBit3PicBox.TabStop = False
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.Transparent
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel28.Controls.Add(Me.lblNotDef_4)
        Me.Panel28.Controls.Add(Me.EXDevStaBit4PicBox)
        Me.Panel28.Location = New System.Drawing.Point(0, 88)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(272, 24)
        Me.Panel28.TabIndex = 87
        '
        'lblNotDef_4
        '
        Me.lblNotDef_4.AutoSize = True
        Me.lblNotDef_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNotDef_4.Enabled = False
        Me.lblNotDef_4.ForeColor = System.Drawing.Color.Gray
        Me.lblNotDef_4.Location = New System.Drawing.Point(0, 0)
        Me.lblNotDef_4.Name = "lblNotDef_4"
        Me.lblNotDef_4.Size = New System.Drawing.Size(94, 16)
        Me.lblNotDef_4.TabIndex = 83
        Me.lblNotDef_4.Text = "Not Defined:"
        '
        'EXDevStaBit4PicBox
        '
        Me.EXDevStaBit4PicBox.Image = CType(resources.GetObject("EXDevStaBit4PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit4PicBox.Location = New System.Drawing.Point(233, 1)
        Me.EXDevStaBit4PicBox.Name = "EXDevStaBit4PicBox"
        Me.EXDevStaBit4PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit4PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit4PicBox.TabIndex = 82
        Me.EXDevStaBit4PicBox.TabStop = False
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.Transparent
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel29.Controls.Add(Me.lblNotDef_3)
        Me.Panel29.Controls.Add(Me.EXDevStaBit5PicBox)
        Me.Panel29.Location = New System.Drawing.Point(0, 64)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(272, 24)
        Me.Panel29.TabIndex = 86
        '
        'lblNotDef_3
        '
        Me.lblNotDef_3.AutoSize = True
        Me.lblNotDef_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNotDef_3.Enabled = False
        Me.lblNotDef_3.ForeColor = System.Drawing.Color.Gray
        Me.lblNotDef_3.Location = New System.Drawing.Point(0, 0)
        Me.lblNotDef_3.Name = "lblNotDef_3"
        Me.lblNotDef_3.Size = New System.Drawing.Size(94, 16)
        Me.lblNotDef_3.TabIndex = 82
        Me.lblNotDef_3.Text = "Not Defined:"
        '
        'EXDevStaBit5PicBox
        '
        Me.EXDevStaBit5PicBox.Image = CType(resources.GetObject("EXDevStaBit5PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit5PicBox.Location = New System.Drawing.Point(233, 1)
        Me.EXDevStaBit5PicBox.Name = "EXDevStaBit5PicBox"
        Me.EXDevStaBit5PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit5PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit5PicBox.TabIndex = 81
        Me.EXDevStaBit5PicBox.TabStop = False
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.Transparent
        Me.Panel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel30.Controls.Add(Me.lblNotDef_2)
        Me.Panel30.Controls.Add(Me.EXDevStaBit6PicBox)
        Me.Panel30.Location = New System.Drawing.Point(0, 40)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(272, 24)
        Me.Panel30.TabIndex = 85
        '
        'lblNotDef_2
        '
        Me.lblNotDef_2.AutoSize = True
        Me.lblNotDef_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNotDef_2.Enabled = False
        Me.lblNotDef_2.ForeColor = System.Drawing.Color.Gray
        Me.lblNotDef_2.Location = New System.Drawing.Point(0, 0)
        Me.lblNotDef_2.Name = "lblNotDef_2"
        Me.lblNotDef_2.Size = New System.Drawing.Size(94, 16)
        Me.lblNotDef_2.TabIndex = 79
        Me.lblNotDef_2.Text = "Not Defined:"
        '
        'EXDevStaBit6PicBox
        '
        Me.EXDevStaBit6PicBox.Image = CType(resources.GetObject("EXDevStaBit6PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit6PicBox.Location = New System.Drawing.Point(233, 1)
        Me.EXDevStaBit6PicBox.Name = "EXDevStaBit6PicBox"
        Me.EXDevStaBit6PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit6PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit6PicBox.TabIndex = 80
        Me.EXDevStaBit6PicBox.TabStop = False
        '
        'Panel31
        '
        Me.Panel31.BackColor = System.Drawing.Color.Transparent
        Me.Panel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel31.Controls.Add(Me.EXDevStaBit7PicBox)
        Me.Panel31.Controls.Add(Me.lblNotDef_1)
        Me.Panel31.Location = New System.Drawing.Point(0, 16)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(272, 24)
        Me.Panel31.TabIndex = 84
        '
        'EXDevStaBit7PicBox
        '
        Me.EXDevStaBit7PicBox.Image = CType(resources.GetObject("EXDevStaBit7PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit7PicBox.Location = New System.Drawing.Point(233, 1)
        Me.EXDevStaBit7PicBox.Name = "EXDevStaBit7PicBox"
        Me.EXDevStaBit7PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit7PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit7PicBox.TabIndex = 77
        Me.EXDevStaBit7PicBox.TabStop = False
        '
        'lblNotDef_1
        '
        Me.lblNotDef_1.AutoSize = True
        Me.lblNotDef_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNotDef_1.Enabled = False
        Me.lblNotDef_1.ForeColor = System.Drawing.Color.Gray
        Me.lblNotDef_1.Location = New System.Drawing.Point(0, 0)
        Me.lblNotDef_1.Name = "lblNotDef_1"
        Me.lblNotDef_1.Size = New System.Drawing.Size(94, 16)
        Me.lblNotDef_1.TabIndex = 78
        Me.lblNotDef_1.Text = "Not Defined:"
        '
        'lblExtendedDevStatus
        '
        Me.lblExtendedDevStatus.AutoSize = True
        Me.lblExtendedDevStatus.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblExtendedDevStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtendedDevStatus.Location = New System.Drawing.Point(0, 0)
        Me.lblExtendedDevStatus.Name = "lblExtendedDevStatus"
        Me.lblExtendedDevStatus.Size = New System.Drawing.Size(177, 16)
        Me.lblExtendedDevStatus.TabIndex = 76
        Me.lblExtendedDevStatus.Text = "Extended Device Status:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Panel23)
        Me.Panel11.Controls.Add(Me.Panel22)
        Me.Panel11.Controls.Add(Me.Panel21)
        Me.Panel11.Controls.Add(Me.Panel20)
        Me.Panel11.Controls.Add(Me.Panel19)
        Me.Panel11.Controls.Add(Me.Panel18)
        Me.Panel11.Controls.Add(Me.Panel16)
        Me.Panel11.Controls.Add(Me.Panel5)
        Me.Panel11.Controls.Add(Me.lblDeviceStatus)
        Me.Panel11.Location = New System.Drawing.Point(379, 3)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(273, 214)
        Me.Panel11.TabIndex = 69
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.Transparent
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.lblPVOutsideRange)
        Me.Panel23.Controls.Add(Me.DevStaBit0PicBox)
        Me.Panel23.Location = New System.Drawing.Point(0, 184)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(270, 24)
        Me.Panel23.TabIndex = 83
        '
        'lblPVOutsideRange
        '
        Me.lblPVOutsideRange.AutoSize = True
        Me.lblPVOutsideRange.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblPVOutsideRange.Location = New System.Drawing.Point(0, 0)
        Me.lblPVOutsideRange.Name = "lblPVOutsideRange"
        Me.lblPVOutsideRange.Size = New System.Drawing.Size(137, 16)
        Me.lblPVOutsideRange.TabIndex = 87
        Me.lblPVOutsideRange.Text = "PV outside Range:"
        '
        'DevStaBit0PicBox
        '
        Me.DevStaBit0PicBox.Image = CType(resources.GetObject("DevStaBit0PicBox.Image"), System.Drawing.Image)
        Me.DevStaBit0PicBox.Location = New System.Drawing.Point(203, 1)
        Me.DevStaBit0PicBox.Name = "DevStaBit0PicBox"
        Me.DevStaBit0PicBox.Size = New System.Drawing.Size(20, 20)
        Me.DevStaBit0PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.DevStaBit0PicBox.TabIndex = 86
        Me.DevStaBit0PicBox.TabStop = False
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.Transparent
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel22.Controls.Add(Me.lblSVorTVOutsideRange)
        Me.Panel22.Controls.Add(Me.DevStaBit1PicBox)
        Me.Panel22.Location = New System.Drawing.Point(0, 160)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(270, 24)
        Me.Panel22.TabIndex = 82
        '
        'lblSVorTVOutsideRange
        '
        Me.lblSVorTVOutsideRange.AutoSize = True
        Me.lblSVorTVOutsideRange.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSVorTVOutsideRange.Location = New System.Drawing.Point(0, 0)
        Me.lblSVorTVOutsideRange.Name = "lblSVorTVOutsideRange"
        Me.lblSVorTVOutsideRange.Size = New System.Drawing.Size(179, 16)
        Me.lblSVorTVOutsideRange.TabIndex = 86
        Me.lblSVorTVOutsideRange.Text = "SV or TV outside Range:"
        '
        'DevStaBit1PicBox
        '
        Me.DevStaBit1PicBox.Image = CType(resources.GetObject("DevStaBit1PicBox.Image"), System.Drawing.Image)
        Me.DevStaBit1PicBox.Location = New System.Drawing.Point(203, 1)
        Me.DevStaBit1PicBox.Name = "DevStaBit1PicBox"
        Me.DevStaBit1PicBox.Size = New System.Drawing.Size(20, 20)
        Me.DevStaBit1PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.DevStaBit1PicBox.TabIndex = 85
        Me.DevStaBit1PicBox.TabStop = False
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.Transparent
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.lblmAOutputSaturated)
        Me.Panel21.Controls.Add(Me.DevStaBit2PicBox)
        Me.Panel21.Location = New System.Drawing.Point(0, 136)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(270, 24)
        Me.Panel21.TabIndex = 81
        '
        'lblmAOutputSaturated
        '
        Me.lblmAOutputSaturated.AutoSize = True
        Me.lblmAOutputSaturated.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblmAOutputSaturated.Location = New System.Drawing.Point(0, 0)
        Me.lblmAOutputSaturated.Name = "lblmAOutputSaturated"
        Me.lblmAOutputSaturated.Size = New System.Drawing.Size(149, 16)
        Me.lblmAOutputSaturated.TabIndex = 85
        Me.lblmAOutputSaturated.Text = "mA Ouput Saturated:"
        '
        'DevStaBit2PicBox
        '
        Me.DevStaBit2PicBox.Image = CType(resources.GetObject("DevStaBit2PicBox.Image"), System.Drawing.Image)
        Me.DevStaBit2PicBox.Location = New System.Drawing.Point(203, 1)
        Me.DevStaBit2PicBox.Name = "DevStaBit2PicBox"
        Me.DevStaBit2PicBox.Size = New System.Drawing.Size(20, 20)
        Me.DevStaBit2PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.DevStaBit2PicBox.TabIndex = 84
        Me.DevStaBit2PicBox.TabStop = False
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.Transparent
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.lblLoopFixed)
        Me.Panel20.Controls.Add(Me.DevStaBit3PicBox)
        Me.Panel20.Location = New System.Drawing.Point(0, 112)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(270, 24)
        Me.Panel20.TabIndex = 80
        '
        'lblLoopFixed
        '
        Me.lblLoopFixed.AutoSize = True
        Me.lblLoopFixed.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLoopFixed.Location = New System.Drawing.Point(0, 0)
        Me.lblLoopFixed.Name = "lblLoopFixed"
        Me.lblLoopFixed.Size = New System.Drawing.Size(89, 16)
        Me.lblLoopFixed.TabIndex = 84
        Me.lblLoopFixed.Text = "Loop Fixed:"
        '
        'DevStaBit3PicBox
        '
        Me.DevStaBit3PicBox.Image = CType(resources.GetObject("DevStaBit3PicBox.Image"), System.Drawing.Image)
        Me.DevStaBit3PicBox.Location = New System.Drawing.Point(203, 1)
        Me.DevStaBit3PicBox.Name = "DevStaBit3PicBox"
        Me.DevStaBit3PicBox.Size = New System.Drawing.Size(20, 20)
        Me.DevStaBit3PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.DevStaBit3PicBox.TabIndex = 83
        Me.DevStaBit3PicBox.TabStop = False
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Transparent
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.lblStatusAvailable)
        Me.Panel19.Controls.Add(Me.DevStaBit4PicBox)
        Me.Panel19.Location = New System.Drawing.Point(0, 88)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(270, 24)
        Me.Panel19.TabIndex = 79
        '
        'lblStatusAvailable
        '
        Me.lblStatusAvailable.AutoSize = True
        Me.lblStatusAvailable.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblStatusAvailable.Location = New System.Drawing.Point(0, 0)
        Me.lblStatusAvailable.Name = "lblStatusAvailable"
        Me.lblStatusAvailable.Size = New System.Drawing.Size(164, 16)
        Me.lblStatusAvailable.TabIndex = 83
        Me.lblStatusAvailable.Text = "More Status Avaliable:"
        '
        'DevStaBit4PicBox
        '
        Me.DevStaBit4PicBox.Image = Global.SysaRex.My.Resources.Resources.nostate
        Me.DevStaBit4PicBox.Location = New System.Drawing.Point(203, 1)
        Me.DevStaBit4PicBox.Name = "DevStaBit4PicBox"
        Me.DevStaBit4PicBox.Size = New System.Drawing.Size(20, 20)
        Me.DevStaBit4PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.DevStaBit4PicBox.TabIndex = 82
        Me.DevStaBit4PicBox.TabStop = False
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Transparent
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.lblColdStart)
        Me.Panel18.Controls.Add(Me.DevStaBit5PicBox)
        Me.Panel18.Location = New System.Drawing.Point(0, 64)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(270, 24)
        Me.Panel18.TabIndex = 78
        '
        'lblColdStart
        '
        Me.lblColdStart.AutoSize = True
        Me.lblColdStart.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblColdStart.Enabled = False
        Me.lblColdStart.ForeColor = System.Drawing.Color.Gray
        Me.lblColdStart.Location = New System.Drawing.Point(0, 0)
        Me.lblColdStart.Name = "lblColdStart"
        Me.lblColdStart.Size = New System.Drawing.Size(80, 16)
        Me.lblColdStart.TabIndex = 82
        Me.lblColdStart.Text = "Cold Start:"
        '
        'DevStaBit5PicBox
        '
        Me.DevStaBit5PicBox.Image = CType(resources.GetObject("DevStaBit5PicBox.Image"), System.Drawing.Image)
        Me.DevStaBit5PicBox.Location = New System.Drawing.Point(203, 1)
        Me.DevStaBit5PicBox.Name = "DevStaBit5PicBox"
        Me.DevStaBit5PicBox.Size = New System.Drawing.Size(20, 20)
        Me.DevStaBit5PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.DevStaBit5PicBox.TabIndex = 81
        Me.DevStaBit5PicBox.TabStop = False
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Transparent
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.DevStaBit6Label)
        Me.Panel16.Controls.Add(Me.DevStaBit6PicBox)
        Me.Panel16.Location = New System.Drawing.Point(0, 40)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(270, 24)
        Me.Panel16.TabIndex = 77
        '
        'DevStaBit6Label
        '
        Me.DevStaBit6Label.AutoSize = True
        Me.DevStaBit6Label.Dock = System.Windows.Forms.DockStyle.Left
        Me.DevStaBit6Label.Location = New System.Drawing.Point(0, 0)
        Me.DevStaBit6Label.Name = "DevStaBit6Label"
        Me.DevStaBit6Label.Size = New System.Drawing.Size(113, 16)
        Me.DevStaBit6Label.TabIndex = 79
        Me.DevStaBit6Label.Text = "Config Change:"
        '
        'DevStaBit6PicBox
        '
        Me.DevStaBit6PicBox.Image = CType(resources.GetObject("DevStaBit6PicBox.Image"), System.Drawing.Image)
        Me.DevStaBit6PicBox.Location = New System.Drawing.Point(203, 1)
        Me.DevStaBit6PicBox.Name = "DevStaBit6PicBox"
        Me.DevStaBit6PicBox.Size = New System.Drawing.Size(20, 20)
        Me.DevStaBit6PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.DevStaBit6PicBox.TabIndex = 80
        Me.DevStaBit6PicBox.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.DevStaBit7PicBox)
        Me.Panel5.Controls.Add(Me.DevStaBit7Label)
        Me.Panel5.Location = New System.Drawing.Point(0, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(270, 24)
        Me.Panel5.TabIndex = 73
        '
        'DevStaBit7PicBox
        '
        Me.DevStaBit7PicBox.Image = CType(resources.GetObject("DevStaBit7PicBox.Image"), System.Drawing.Image)
        Me.DevStaBit7PicBox.Location = New System.Drawing.Point(203, 1)
        Me.DevStaBit7PicBox.Name = "DevStaBit7PicBox"
        Me.DevStaBit7PicBox.Size = New System.Drawing.Size(20, 20)
        Me.DevStaBit7PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.DevStaBit7PicBox.TabIndex = 77
        Me.DevStaBit7PicBox.TabStop = False
        '
        'DevStaBit7Label
        '
        Me.DevStaBit7Label.AutoSize = True
        Me.DevStaBit7Label.Dock = System.Windows.Forms.DockStyle.Left
        Me.DevStaBit7Label.Location = New System.Drawing.Point(0, 0)
        Me.DevStaBit7Label.Name = "DevStaBit7Label"
        Me.DevStaBit7Label.Size = New System.Drawing.Size(143, 16)
        Me.DevStaBit7Label.TabIndex = 78
        Me.DevStaBit7Label.Text = "Device Malfunction:"
        '
        'lblDeviceStatus
        '
        Me.lblDeviceStatus.AutoSize = True
        Me.lblDeviceStatus.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDeviceStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeviceStatus.Location = New System.Drawing.Point(0, 0)
        Me.lblDeviceStatus.Name = "lblDeviceStatus"
        Me.lblDeviceStatus.Size = New System.Drawing.Size(108, 16)
        Me.lblDeviceStatus.TabIndex = 76
        Me.lblDeviceStatus.Text = "Device Status:"
        '
        'lblHartDevicSpec
        '
        Me.lblHartDevicSpec.AutoSize = True
        Me.lblHartDevicSpec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHartDevicSpec.Location = New System.Drawing.Point(3, 3)
        Me.lblHartDevicSpec.Name = "lblHartDevicSpec"
        Me.lblHartDevicSpec.Size = New System.Drawing.Size(188, 16)
        Me.lblHartDevicSpec.TabIndex = 67
        Me.lblHartDevicSpec.Text = "Hart Device Specification:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'NoPreAmblesRequest
        '
        Me.NoPreAmblesRequest.AutoSize = True
        Me.NoPreAmblesRequest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoPreAmblesRequest.ForeColor = System.Drawing.Color.Black
        Me.NoPreAmblesRequest.Location = New System.Drawing.Point(142, 117)
        Me.NoPreAmblesRequest.Name = "NoPreAmblesRequest"
        Me.NoPreAmblesRequest.Size = New System.Drawing.Size(31, 13)
        Me.NoPreAmblesRequest.TabIndex = 66
        Me.NoPreAmblesRequest.Text = "????"
        '
        'lblUnqID
        '
        Me.lblUnqID.AutoSize = True
        Me.lblUnqID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnqID.ForeColor = System.Drawing.Color.Black
        Me.lblUnqID.Location = New System.Drawing.Point(142, 103)
        Me.lblUnqID.Name = "lblUnqID"
        Me.lblUnqID.Size = New System.Drawing.Size(31, 13)
        Me.lblUnqID.TabIndex = 65
        Me.lblUnqID.Text = "????"
        '
        'lblInfoUnqID
        '
        Me.lblInfoUnqID.AutoSize = True
        Me.lblInfoUnqID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoUnqID.Location = New System.Drawing.Point(3, 103)
        Me.lblInfoUnqID.Name = "lblInfoUnqID"
        Me.lblInfoUnqID.Size = New System.Drawing.Size(55, 13)
        Me.lblInfoUnqID.TabIndex = 64
        Me.lblInfoUnqID.Text = "Unique ID"
        '
        'lblDeviceProfile
        '
        Me.lblDeviceProfile.AutoSize = True
        Me.lblDeviceProfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeviceProfile.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceProfile.Location = New System.Drawing.Point(342, 25)
        Me.lblDeviceProfile.Name = "lblDeviceProfile"
        Me.lblDeviceProfile.Size = New System.Drawing.Size(31, 13)
        Me.lblDeviceProfile.TabIndex = 63
        Me.lblDeviceProfile.Text = "????"
        '
        'lblInfoDeviceProfile
        '
        Me.lblInfoDeviceProfile.AutoSize = True
        Me.lblInfoDeviceProfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoDeviceProfile.Location = New System.Drawing.Point(198, 22)
        Me.lblInfoDeviceProfile.Name = "lblInfoDeviceProfile"
        Me.lblInfoDeviceProfile.Size = New System.Drawing.Size(73, 13)
        Me.lblInfoDeviceProfile.TabIndex = 62
        Me.lblInfoDeviceProfile.Text = "Device Profile"
        '
        'lblExtdDistrID
        '
        Me.lblExtdDistrID.AutoSize = True
        Me.lblExtdDistrID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtdDistrID.ForeColor = System.Drawing.Color.Black
        Me.lblExtdDistrID.Location = New System.Drawing.Point(144, 192)
        Me.lblExtdDistrID.Name = "lblExtdDistrID"
        Me.lblExtdDistrID.Size = New System.Drawing.Size(31, 13)
        Me.lblExtdDistrID.TabIndex = 61
        Me.lblExtdDistrID.Text = "????"
        '
        'lblInfoExtdLblDistID
        '
        Me.lblInfoExtdLblDistID.AutoSize = True
        Me.lblInfoExtdLblDistID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoExtdLblDistID.Location = New System.Drawing.Point(3, 191)
        Me.lblInfoExtdLblDistID.Name = "lblInfoExtdLblDistID"
        Me.lblInfoExtdLblDistID.Size = New System.Drawing.Size(95, 13)
        Me.lblInfoExtdLblDistID.TabIndex = 60
        Me.lblInfoExtdLblDistID.Text = "Extd Distribruter ID"
        '
        'lblExtdManID
        '
        Me.lblExtdManID.AutoSize = True
        Me.lblExtdManID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtdManID.ForeColor = System.Drawing.Color.Black
        Me.lblExtdManID.Location = New System.Drawing.Point(144, 179)
        Me.lblExtdManID.Name = "lblExtdManID"
        Me.lblExtdManID.Size = New System.Drawing.Size(31, 13)
        Me.lblExtdManID.TabIndex = 59
        Me.lblExtdManID.Text = "????"
        '
        'lblInfoExtdManfrID
        '
        Me.lblInfoExtdManfrID.AutoSize = True
        Me.lblInfoExtdManfrID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoExtdManfrID.Location = New System.Drawing.Point(3, 178)
        Me.lblInfoExtdManfrID.Name = "lblInfoExtdManfrID"
        Me.lblInfoExtdManfrID.Size = New System.Drawing.Size(108, 13)
        Me.lblInfoExtdManfrID.TabIndex = 58
        Me.lblInfoExtdManfrID.Text = "Extd Manufacturer ID"
        '
        'lblextDevStatus
        '
        Me.lblextDevStatus.AutoSize = True
        Me.lblextDevStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblextDevStatus.ForeColor = System.Drawing.Color.Black
        Me.lblextDevStatus.Location = New System.Drawing.Point(144, 165)
        Me.lblextDevStatus.Name = "lblextDevStatus"
        Me.lblextDevStatus.Size = New System.Drawing.Size(31, 13)
        Me.lblextDevStatus.TabIndex = 57
        Me.lblextDevStatus.Text = "????"
        '
        'lblExtdDeviceStatus
        '
        Me.lblExtdDeviceStatus.AutoSize = True
        Me.lblExtdDeviceStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtdDeviceStatus.Location = New System.Drawing.Point(3, 164)
        Me.lblExtdDeviceStatus.Name = "lblExtdDeviceStatus"
        Me.lblExtdDeviceStatus.Size = New System.Drawing.Size(98, 13)
        Me.lblExtdDeviceStatus.TabIndex = 56
        Me.lblExtdDeviceStatus.Text = "Extd Device Status"
        '
        'lblConfigChange
        '
        Me.lblConfigChange.AutoSize = True
        Me.lblConfigChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfigChange.ForeColor = System.Drawing.Color.Black
        Me.lblConfigChange.Location = New System.Drawing.Point(144, 151)
        Me.lblConfigChange.Name = "lblConfigChange"
        Me.lblConfigChange.Size = New System.Drawing.Size(31, 13)
        Me.lblConfigChange.TabIndex = 55
        Me.lblConfigChange.Text = "????"
        '
        'lblInfoConfigChange
        '
        Me.lblInfoConfigChange.AutoSize = True
        Me.lblInfoConfigChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoConfigChange.Location = New System.Drawing.Point(3, 151)
        Me.lblInfoConfigChange.Name = "lblInfoConfigChange"
        Me.lblInfoConfigChange.Size = New System.Drawing.Size(100, 13)
        Me.lblInfoConfigChange.TabIndex = 54
        Me.lblInfoConfigChange.Text = "Conf Change Count"
        '
        'lblMaxVar
        '
        Me.lblMaxVar.AutoSize = True
        Me.lblMaxVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxVar.ForeColor = System.Drawing.Color.Black
        Me.lblMaxVar.Location = New System.Drawing.Point(144, 138)
        Me.lblMaxVar.Name = "lblMaxVar"
        Me.lblMaxVar.Size = New System.Drawing.Size(31, 13)
        Me.lblMaxVar.TabIndex = 53
        Me.lblMaxVar.Text = "????"
        '
        'lblInfoMaxVar
        '
        Me.lblInfoMaxVar.AutoSize = True
        Me.lblInfoMaxVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoMaxVar.Location = New System.Drawing.Point(3, 138)
        Me.lblInfoMaxVar.Name = "lblInfoMaxVar"
        Me.lblInfoMaxVar.Size = New System.Drawing.Size(90, 13)
        Me.lblInfoMaxVar.TabIndex = 52
        Me.lblInfoMaxVar.Text = "Max No Variables"
        '
        'lblID_2
        '
        Me.lblID_2.AutoSize = True
        Me.lblID_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID_2.ForeColor = System.Drawing.Color.Black
        Me.lblID_2.Location = New System.Drawing.Point(342, 64)
        Me.lblID_2.Name = "lblID_2"
        Me.lblID_2.Size = New System.Drawing.Size(31, 13)
        Me.lblID_2.TabIndex = 51
        Me.lblID_2.Text = "????"
        '
        'lblID_1
        '
        Me.lblID_1.AutoSize = True
        Me.lblID_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID_1.ForeColor = System.Drawing.Color.Black
        Me.lblID_1.Location = New System.Drawing.Point(342, 49)
        Me.lblID_1.Name = "lblID_1"
        Me.lblID_1.Size = New System.Drawing.Size(31, 13)
        Me.lblID_1.TabIndex = 50
        Me.lblID_1.Text = "????"
        '
        'lblID_0
        '
        Me.lblID_0.AutoSize = True
        Me.lblID_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID_0.ForeColor = System.Drawing.Color.Black
        Me.lblID_0.Location = New System.Drawing.Point(342, 38)
        Me.lblID_0.Name = "lblID_0"
        Me.lblID_0.Size = New System.Drawing.Size(31, 13)
        Me.lblID_0.TabIndex = 49
        Me.lblID_0.Text = "????"
        '
        'lblinfodeviceID_2
        '
        Me.lblinfodeviceID_2.AutoSize = True
        Me.lblinfodeviceID_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinfodeviceID_2.Location = New System.Drawing.Point(198, 61)
        Me.lblinfodeviceID_2.Name = "lblinfodeviceID_2"
        Me.lblinfodeviceID_2.Size = New System.Drawing.Size(67, 13)
        Me.lblinfodeviceID_2.TabIndex = 48
        Me.lblinfodeviceID_2.Text = "Device ID(3)"
        '
        'lblInfoNoPreAmbles
        '
        Me.lblInfoNoPreAmbles.AutoSize = True
    End Sub
End Class
