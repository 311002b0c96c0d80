Partial Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA310ATEX))
        '
        'Panel31
        '
        Me.Panel31.Controls.Add(Me.lblNotDef_1)
        Me.Panel31.Location = New System.Drawing.Point(0, 16)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(272, 24)
        Me.Panel31.TabIndex = 84
        '
        'EXDevStaBit7PicBox
        '
        Me.EXDevStaBit7PicBox.Image = CType(resources.GetObject("EXDevStaBit7PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit7PicBox.Location = New System.Drawing.Point(233, 2)
        Me.EXDevStaBit7PicBox.Name = "EXDevStaBit7PicBox"
        Me.EXDevStaBit7PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit7PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit7PicBox.TabIndex = 77
        Me.EXDevStaBit7PicBox.TabStop = False
        '
        'lblNotDef_1
        '
        Me.lblNotDef_1.AutoSize = True
        Me.lblNotDef_1.BackColor = System.Drawing.Color.Transparent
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
        Me.DevStaBit4PicBox.Image = CType(resources.GetObject("DevStaBit4PicBox.Image"), System.Drawing.Image)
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
        Me.lblColdStart.BackColor = System.Drawing.Color.Transparent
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
        Me.lblShortDeviceID.Size = New System.Drawing.Size(31, 13)
        Me.lblShortDeviceID.TabIndex = 41
        Me.lblShortDeviceID.Text = "????"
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
        'PanelCal
        '
        Me.PanelCal.BackColor = System.Drawing.Color.White
        Me.PanelCal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCal.Controls.Add(Me.GroupBox1)
        Me.PanelCal.Controls.Add(Me.ReadID)
        Me.PanelCal.Controls.Add(Me.ResetCal)
        Me.PanelCal.Controls.Add(Me.lblinfoIDset)
        Me.PanelCal.Controls.Add(Me.ID_1)
        Me.PanelCal.Controls.Add(Me.ID_2)
        Me.PanelCal.Controls.Add(Me.ID_0)
        Me.PanelCal.Controls.Add(Me.SetID)
        Me.PanelCal.Controls.Add(Me.LoadCal)
        Me.PanelCal.Controls.Add(Me.SaveCal)
        Me.PanelCal.Controls.Add(Me.Panel6)
        Me.PanelCal.Controls.Add(Me.Panel9)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Location = New System.Drawing.Point(8, 466)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(946, 191)
        Me.PanelCal.TabIndex = 292
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadVALNOTRA310X)
        Me.GroupBox1.Controls.Add(Me.RadVALNOTRA210X)
        Me.GroupBox1.Location = New System.Drawing.Point(714, 115)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(198, 33)
        Me.GroupBox1.TabIndex = 369
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Product Type"
        '
        'RadVALNOTRA310X
        '
        Me.RadVALNOTRA310X.AutoSize = True
        Me.RadVALNOTRA310X.Location = New System.Drawing.Point(94, 13)
        Me.RadVALNOTRA310X.Name = "RadVALNOTRA310X"
        Me.RadVALNOTRA310X.Size = New System.Drawing.Size(73, 17)
        Me.RadVALNOTRA310X.TabIndex = 270
        Me.RadVALNOTRA310X.TabStop = True
        Me.RadVALNOTRA310X.Text = "VALNOTRA310X"
        Me.RadVALNOTRA310X.UseVisualStyleBackColor = True
        '
        'RadVALNOTRA210X
        '
        Me.RadVALNOTRA210X.AutoSize = True
        Me.RadVALNOTRA210X.Location = New System.Drawing.Point(11, 13)
        Me.RadVALNOTRA210X.Name = "RadVALNOTRA210X"
        Me.RadVALNOTRA210X.Size = New System.Drawing.Size(73, 17)
        Me.RadVALNOTRA210X.TabIndex = 269
        Me.RadVALNOTRA210X.TabStop = True
        Me.RadVALNOTRA210X.Text = "VALNOTRA210X"
        Me.RadVALNOTRA210X.UseVisualStyleBackColor = True
        '
        'ReadID
        '
        Me.ReadID.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ReadID.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadID.ForeColor = System.Drawing.Color.Black
        Me.ReadID.Location = New System.Drawing.Point(181, 146)
        Me.ReadID.Name = "ReadID"
        Me.ReadID.Size = New System.Drawing.Size(85, 25)
        Me.ReadID.TabIndex = 268
        Me.ReadID.Text = "Read ID"
        Me.ReadID.UseVisualStyleBackColor = False
        '
        'ResetCal
        '
        Me.ResetCal.BackColor = System.Drawing.Color.LemonChiffon
        Me.ResetCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCal.ForeColor = System.Drawing.Color.Black
        Me.ResetCal.Location = New System.Drawing.Point(501, 91)
        Me.ResetCal.Name = "ResetCal"
        Me.ResetCal.Size = New System.Drawing.Size(122, 25)
        Me.ResetCal.TabIndex = 267
        Me.ResetCal.Text = "Reset Cal"
        Me.ResetCal.UseVisualStyleBackColor = False
        '
        'lblinfoIDset
        '
        Me.lblinfoIDset.AutoSize = True
        Me.lblinfoIDset.Location = New System.Drawing.Point(5, 174)
        Me.lblinfoIDset.Name = "lblinfoIDset"
        Me.lblinfoIDset.Size = New System.Drawing.Size(192, 13)
        Me.lblinfoIDset.TabIndex = 266
        Me.lblinfoIDset.Text = "NOTE:- Cycle power to fully activate ID"
        '
        'ID_1
        '
        Me.ID_1.BackColor = System.Drawing.Color.White
        Me.ID_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ID_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_1.ForeColor = System.Drawing.Color.Blue
        Me.ID_1.Location = New System.Drawing.Point(111, 149)
        Me.ID_1.Name = "ID_1"
        Me.ID_1.ReadOnly = True
        Me.ID_1.Size = New System.Drawing.Size(29, 22)
        Me.ID_1.TabIndex = 265
        Me.ID_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ID_2
        '
        Me.ID_2.BackColor = System.Drawing.Color.White
        Me.ID_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ID_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_2.ForeColor = System.Drawing.Color.Blue
        Me.ID_2.Location = New System.Drawing.Point(76, 149)
        Me.ID_2.Name = "ID_2"
        Me.ID_2.ReadOnly = True
        Me.ID_2.Size = New System.Drawing.Size(29, 22)
        Me.ID_2.TabIndex = 264
        Me.ID_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ID_0
        '
        Me.ID_0.BackColor = System.Drawing.Color.White
        Me.ID_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ID_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ID_0.ForeColor = System.Drawing.Color.Blue
        Me.ID_0.Location = New System.Drawing.Point(146, 148)
        Me.ID_0.Name = "ID_0"
        Me.ID_0.ReadOnly = True
        Me.ID_0.Size = New System.Drawing.Size(29, 22)
        Me.ID_0.TabIndex = 263
        Me.ID_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SetID
        '
        Me.SetID.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.SetID.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetID.ForeColor = System.Drawing.Color.Black
        Me.SetID.Location = New System.Drawing.Point(4, 147)
        Me.SetID.Name = "SetID"
        Me.SetID.Size = New System.Drawing.Size(66, 25)
        Me.SetID.TabIndex = 239
        Me.SetID.Text = "Set ID"
        Me.SetID.UseVisualStyleBackColor = False
        '
        'LoadCal
        '
        Me.LoadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.LoadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadCal.ForeColor = System.Drawing.Color.Black
        Me.LoadCal.Location = New System.Drawing.Point(736, 91)
        Me.LoadCal.Name = "LoadCal"
        Me.LoadCal.Size = New System.Drawing.Size(85, 25)
        Me.LoadCal.TabIndex = 238
        Me.LoadCal.Text = "Load Cal"
        Me.LoadCal.UseVisualStyleBackColor = False
        '
        'SaveCal
        '
        Me.SaveCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.SaveCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveCal.ForeColor = System.Drawing.Color.Black
        Me.SaveCal.Location = New System.Drawing.Point(636, 91)
        Me.SaveCal.Name = "SaveCal"
        Me.SaveCal.Size = New System.Drawing.Size(85, 25)
        Me.SaveCal.TabIndex = 237
        Me.SaveCal.Text = "Save Cal"
        Me.SaveCal.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.lbl_raw_TC_mV)
        Me.Panel6.Controls.Add(Me.lbl_raw_mV)
        Me.Panel6.Controls.Add(Me.Label66)
        Me.Panel6.Controls.Add(Me.Label65)
        Me.Panel6.Controls.Add(Me.lbl_raw_sw)
        Me.Panel6.Controls.Add(Me.Label64)
        Me.Panel6.Controls.Add(Me.ExitCal)
        Me.Panel6.Controls.Add(Me.lbl_raw_ohms)
        Me.Panel6.Controls.Add(Me.Label63)
        Me.Panel6.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel6.Location = New System.Drawing.Point(272, 149)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(663, 33)
        Me.Panel6.TabIndex = 236
        '
        'lbl_raw_TC_mV
        '
        Me.lbl_raw_TC_mV.BackColor = System.Drawing.Color.Azure
        Me.lbl_raw_TC_mV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_raw_TC_mV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_raw_TC_mV.ForeColor = System.Drawing.Color.Blue
        Me.lbl_raw_TC_mV.Location = New System.Drawing.Point(60, 6)
        Me.lbl_raw_TC_mV.Name = "lbl_raw_TC_mV"
        Me.lbl_raw_TC_mV.ReadOnly = True
        Me.lbl_raw_TC_mV.Size = New System.Drawing.Size(93, 22)
        Me.lbl_raw_TC_mV.TabIndex = 262
        Me.lbl_raw_TC_mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_raw_mV
        '
        Me.lbl_raw_mV.BackColor = System.Drawing.Color.Azure
        Me.lbl_raw_mV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_raw_mV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_raw_mV.ForeColor = System.Drawing.Color.Blue
        Me.lbl_raw_mV.Location = New System.Drawing.Point(213, 6)
        Me.lbl_raw_mV.Name = "lbl_raw_mV"
        Me.lbl_raw_mV.ReadOnly = True
        Me.lbl_raw_mV.Size = New System.Drawing.Size(84, 22)
        Me.lbl_raw_mV.TabIndex = 257
        Me.lbl_raw_mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(10, 8)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(44, 16)
        Me.Label66.TabIndex = 263
        Me.Label66.Text = "mV A"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(306, 8)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(47, 16)
        Me.Label65.TabIndex = 261
        Me.Label65.Text = "Ohms"
        '
        'lbl_raw_sw
        '
        Me.lbl_raw_sw.BackColor = System.Drawing.Color.White
        Me.lbl_raw_sw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_raw_sw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_raw_sw.ForeColor = System.Drawing.Color.Blue
        Me.lbl_raw_sw.Location = New System.Drawing.Point(487, 6)
        Me.lbl_raw_sw.Name = "lbl_raw_sw"
        Me.lbl_raw_sw.ReadOnly = True
        Me.lbl_raw_sw.Size = New System.Drawing.Size(84, 22)
        Me.lbl_raw_sw.TabIndex = 260
        Me.lbl_raw_sw.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(159, 8)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(48, 16)
        Me.Label64.TabIndex = 259
        Me.Label64.Text = " mV B"
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(572, 4)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(85, 25)
        Me.ExitCal.TabIndex = 235
        Me.ExitCal.Text = "Exit"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'lbl_raw_ohms
        '
        Me.lbl_raw_ohms.BackColor = System.Drawing.Color.LavenderBlush
        Me.lbl_raw_ohms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_raw_ohms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_raw_ohms.ForeColor = System.Drawing.Color.Blue
        Me.lbl_raw_ohms.Location = New System.Drawing.Point(359, 6)
        Me.lbl_raw_ohms.Name = "lbl_raw_ohms"
        Me.lbl_raw_ohms.ReadOnly = True
        Me.lbl_raw_ohms.Size = New System.Drawing.Size(84, 22)
        Me.lbl_raw_ohms.TabIndex = 258
        Me.lbl_raw_ohms.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(449, 8)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(36, 16)
        Me.Label63.TabIndex = 222
        Me.Label63.Text = "S W"
        '
        'Panel9
        '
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
        Me.Panel9.Location = New System.Drawing.Point(501, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(434, 87)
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
    End Sub

End Class
