Partial Public Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'PVLow
        '
        Me.PVLow.ForeColor = System.Drawing.Color.Crimson
        Me.PVLow.Location = New System.Drawing.Point(137, 136)
        Me.PVLow.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.PVLow.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.PVLow.Name = "PVLow"
        Me.PVLow.Size = New System.Drawing.Size(123, 22)
        Me.PVLow.TabIndex = 340
        Me.PVLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblHigh20mA
        '
        Me.lblHigh20mA.AutoSize = True
        Me.lblHigh20mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHigh20mA.Location = New System.Drawing.Point(3, 174)
        Me.lblHigh20mA.Name = "lblHigh20mA"
        Me.lblHigh20mA.Size = New System.Drawing.Size(87, 16)
        Me.lblHigh20mA.TabIndex = 353
        Me.lblHigh20mA.Text = "High (20 mA):"
        '
        'PVHigh
        '
        Me.PVHigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PVHigh.DecimalPlaces = 1
        Me.PVHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PVHigh.ForeColor = System.Drawing.Color.Crimson
        Me.PVHigh.Location = New System.Drawing.Point(137, 173)
        Me.PVHigh.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.PVHigh.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.PVHigh.Name = "PVHigh"
        Me.PVHigh.Size = New System.Drawing.Size(123, 22)
        Me.PVHigh.TabIndex = 341
        Me.PVHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PVHigh.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblLow4mA
        '
        Me.lblLow4mA.AutoSize = True
        Me.lblLow4mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLow4mA.Location = New System.Drawing.Point(3, 142)
        Me.lblLow4mA.Name = "lblLow4mA"
        Me.lblLow4mA.Size = New System.Drawing.Size(79, 16)
        Me.lblLow4mA.TabIndex = 339
        Me.lblLow4mA.Text = "Low  (4 mA):"
        '
        'lblProfileOut
        '
        Me.lblProfileOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileOut.ForeColor = System.Drawing.Color.Black
        Me.lblProfileOut.Location = New System.Drawing.Point(3, 58)
        Me.lblProfileOut.Name = "lblProfileOut"
        Me.lblProfileOut.Size = New System.Drawing.Size(243, 20)
        Me.lblProfileOut.TabIndex = 338
        Me.lblProfileOut.Text = "Output (Process Variable) Units:"
        '
        'ProcessScaling
        '
        Me.ProcessScaling.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ProcessScaling.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProcessScaling.Controls.Add(Me.PanelProfile)
        Me.ProcessScaling.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessScaling.Location = New System.Drawing.Point(4, 28)
        Me.ProcessScaling.Name = "ProcessScaling"
        Me.ProcessScaling.Size = New System.Drawing.Size(946, 229)
        Me.ProcessScaling.TabIndex = 5
        Me.ProcessScaling.Text = "Process "
        '
        'PanelProfile
        '
        Me.PanelProfile.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelProfile.Controls.Add(Me.PanelTempWizard)
        Me.PanelProfile.Controls.Add(Me.PanelSegments)
        Me.PanelProfile.Controls.Add(Me.Lbl_Profile_out_Range)
        Me.PanelProfile.Controls.Add(Me.Panel2)
        Me.PanelProfile.Controls.Add(Me.Lbl_Profile_in_Range)
        Me.PanelProfile.Controls.Add(Me.lblInfoProcessUnits)
        Me.PanelProfile.Controls.Add(Me.LblInfoProcessRange)
        Me.PanelProfile.Controls.Add(Me.PanelScaling)
        Me.PanelProfile.Controls.Add(Me.lblsensorrange_profile)
        Me.PanelProfile.Controls.Add(Me.CboPVUnits)
        Me.PanelProfile.Controls.Add(Me.DataGridChannel)
        Me.PanelProfile.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelProfile.Location = New System.Drawing.Point(3, 3)
        Me.PanelProfile.Name = "PanelProfile"
        Me.PanelProfile.Size = New System.Drawing.Size(929, 226)
        Me.PanelProfile.TabIndex = 325
        '
        'PanelTempWizard
        '
        Me.PanelTempWizard.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelTempWizard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTempWizard.Controls.Add(Me.Label11)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegC)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegRunit)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegFunits)
        Me.PanelTempWizard.Controls.Add(Me.lblTemperatureDiffScales)
        Me.PanelTempWizard.Controls.Add(Me.DegC2K)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegR)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegF)
        Me.PanelTempWizard.Controls.Add(Me.LblTempWizard)
        Me.PanelTempWizard.Location = New System.Drawing.Point(3, 154)
        Me.PanelTempWizard.Name = "PanelTempWizard"
        Me.PanelTempWizard.Size = New System.Drawing.Size(632, 67)
        Me.PanelTempWizard.TabIndex = 337
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(5, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(277, 16)
        Me.Label11.TabIndex = 348
        Me.Label11.Text = "Pre Process to Process Variable Conversion:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'DegC2DegC
        '
        Me.DegC2DegC.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegC.Location = New System.Drawing.Point(104, 38)
        Me.DegC2DegC.Name = "DegC2DegC"
        Me.DegC2DegC.Size = New System.Drawing.Size(38, 22)
        Me.DegC2DegC.TabIndex = 339
        Me.DegC2DegC.Text = "°C "
        Me.DegC2DegC.UseVisualStyleBackColor = True
        '
        'DegC2DegRunit
        '
        Me.DegC2DegRunit.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegRunit.Location = New System.Drawing.Point(515, 38)
        Me.DegC2DegRunit.Name = "DegC2DegRunit"
        Me.DegC2DegRunit.Size = New System.Drawing.Size(38, 22)
        Me.DegC2DegRunit.TabIndex = 347
        Me.DegC2DegRunit.Text = "°R"
        Me.DegC2DegRunit.UseVisualStyleBackColor = True
        '
        'DegC2DegFunits
        '
        Me.DegC2DegFunits.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegFunits.Location = New System.Drawing.Point(471, 38)
        Me.DegC2DegFunits.Name = "DegC2DegFunits"
        Me.DegC2DegFunits.Size = New System.Drawing.Size(38, 22)
        Me.DegC2DegFunits.TabIndex = 346
        Me.DegC2DegFunits.Text = "°F"
        Me.DegC2DegFunits.UseVisualStyleBackColor = True
        '
        'lblTemperatureDiffScales
        '
        Me.lblTemperatureDiffScales.AutoSize = True
        Me.lblTemperatureDiffScales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemperatureDiffScales.ForeColor = System.Drawing.Color.Black
        Me.lblTemperatureDiffScales.Location = New System.Drawing.Point(380, 19)
        Me.lblTemperatureDiffScales.Name = "lblTemperatureDiffScales"
        Me.lblTemperatureDiffScales.Size = New System.Drawing.Size(198, 16)
        Me.lblTemperatureDiffScales.TabIndex = 344
        Me.lblTemperatureDiffScales.Text = "Temperature Difference Scales:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'DegC2K
        '
        Me.DegC2K.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2K.Location = New System.Drawing.Point(192, 38)
        Me.DegC2K.Name = "DegC2K"
        Me.DegC2K.Size = New System.Drawing.Size(38, 22)
        Me.DegC2K.TabIndex = 342
        Me.DegC2K.Text = "K"
        Me.DegC2K.UseVisualStyleBackColor = True
        '
        'DegC2DegR
        '
        Me.DegC2DegR.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegR.Location = New System.Drawing.Point(236, 38)
        Me.DegC2DegR.Name = "DegC2DegR"
        Me.DegC2DegR.Size = New System.Drawing.Size(38, 22)
        Me.DegC2DegR.TabIndex = 341
        Me.DegC2DegR.Text = "°R"
        Me.DegC2DegR.UseVisualStyleBackColor = True
        '
        'DegC2DegF
        '
        Me.DegC2DegF.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegF.Location = New System.Drawing.Point(148, 38)
        Me.DegC2DegF.Name = "DegC2DegF"
        Me.DegC2DegF.Size = New System.Drawing.Size(38, 22)
        Me.DegC2DegF.TabIndex = 340
        Me.DegC2DegF.Text = "°F"
        Me.DegC2DegF.UseVisualStyleBackColor = True
        '
        'LblTempWizard
        '
        Me.LblTempWizard.AutoSize = True
        Me.LblTempWizard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTempWizard.ForeColor = System.Drawing.Color.Black
        Me.LblTempWizard.Location = New System.Drawing.Point(3, 4)
        Me.LblTempWizard.Name = "LblTempWizard"
        Me.LblTempWizard.Size = New System.Drawing.Size(203, 32)
        Me.LblTempWizard.TabIndex = 339
        Me.LblTempWizard.Text = "Temperature Range Wizard:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PanelSegments
        '
        Me.PanelSegments.Controls.Add(Me.segments)
        Me.PanelSegments.Controls.Add(Me.lblPoints)
        Me.PanelSegments.Location = New System.Drawing.Point(559, 58)
        Me.PanelSegments.Name = "PanelSegments"
        Me.PanelSegments.Size = New System.Drawing.Size(73, 90)
        Me.PanelSegments.TabIndex = 349
        '
        'segments
        '
        Me.segments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.segments.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.segments.Location = New System.Drawing.Point(10, 32)
        Me.segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.segments.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.segments.Name = "segments"
        Me.segments.Size = New System.Drawing.Size(52, 21)
        Me.segments.TabIndex = 315
        Me.segments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.segments.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lblPoints
        '
        Me.lblPoints.AutoSize = True
        Me.lblPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoints.Location = New System.Drawing.Point(7, 13)
        Me.lblPoints.Name = "lblPoints"
        Me.lblPoints.Size = New System.Drawing.Size(48, 16)
        Me.lblPoints.TabIndex = 330
        Me.lblPoints.Text = "Points:"
        '
        'Lbl_Profile_out_Range
        '
        Me.Lbl_Profile_out_Range.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Profile_out_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Lbl_Profile_out_Range.ForeColor = System.Drawing.Color.Red
        Me.Lbl_Profile_out_Range.Location = New System.Drawing.Point(412, 32)
        Me.Lbl_Profile_out_Range.Name = "Lbl_Profile_out_Range"
        Me.Lbl_Profile_out_Range.Size = New System.Drawing.Size(220, 23)
        Me.Lbl_Profile_out_Range.TabIndex = 346
        Me.Lbl_Profile_out_Range.Text = "(0 to 100)"
        Me.Lbl_Profile_out_Range.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ScalieProfileOn)
        Me.Panel2.Controls.Add(Me.ScaleOn)
        Me.Panel2.Controls.Add(Me.ScaleOff)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(327, 26)
        Me.Panel2.TabIndex = 348
        '
        'ScalieProfileOn
        '
        Me.ScalieProfileOn.AutoSize = True
        Me.ScalieProfileOn.Location = New System.Drawing.Point(126, 3)
        Me.ScalieProfileOn.Name = "ScalieProfileOn"
        Me.ScalieProfileOn.Size = New System.Drawing.Size(65, 20)
        Me.ScalieProfileOn.TabIndex = 2
        Me.ScalieProfileOn.TabStop = True
        Me.ScalieProfileOn.Text = "Profile"
        Me.ScalieProfileOn.UseVisualStyleBackColor = True
        '
        'ScaleOn
        '
        Me.ScaleOn.AutoSize = True
        Me.ScaleOn.Location = New System.Drawing.Point(57, 3)
        Me.ScaleOn.Name = "ScaleOn"
        Me.ScaleOn.Size = New System.Drawing.Size(59, 20)
        Me.ScaleOn.TabIndex = 1
        Me.ScaleOn.TabStop = True
        Me.ScaleOn.Text = "Scale"
        Me.ScaleOn.UseVisualStyleBackColor = True
        '
        'ScaleOff
        '
        Me.ScaleOff.AutoSize = True
        Me.ScaleOff.Location = New System.Drawing.Point(7, 3)
        Me.ScaleOff.Name = "ScaleOff"
        Me.ScaleOff.Size = New System.Drawing.Size(44, 20)
        Me.ScaleOff.TabIndex = 0
        Me.ScaleOff.TabStop = True
        Me.ScaleOff.Text = "Off"
        Me.ScaleOff.UseVisualStyleBackColor = True
        '
        'Lbl_Profile_in_Range
        '
        Me.Lbl_Profile_in_Range.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Profile_in_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Lbl_Profile_in_Range.ForeColor = System.Drawing.Color.Blue
        Me.Lbl_Profile_in_Range.Location = New System.Drawing.Point(108, 32)
        Me.Lbl_Profile_in_Range.Name = "Lbl_Profile_in_Range"
        Me.Lbl_Profile_in_Range.Size = New System.Drawing.Size(220, 23)
        Me.Lbl_Profile_in_Range.TabIndex = 347
        Me.Lbl_Profile_in_Range.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfoProcessUnits
        '
        Me.lblInfoProcessUnits.AutoSize = True
        Me.lblInfoProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoProcessUnits.ForeColor = System.Drawing.Color.Black
        Me.lblInfoProcessUnits.Location = New System.Drawing.Point(367, 8)
        Me.lblInfoProcessUnits.Name = "lblInfoProcessUnits"
        Me.lblInfoProcessUnits.Size = New System.Drawing.Size(108, 16)
        Me.lblInfoProcessUnits.TabIndex = 345
        Me.lblInfoProcessUnits.Text = "Process Units:"
        Me.lblInfoProcessUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblInfoProcessRange
        '
        Me.LblInfoProcessRange.AutoSize = True
        Me.LblInfoProcessRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfoProcessRange.ForeColor = System.Drawing.Color.Black
        Me.LblInfoProcessRange.Location = New System.Drawing.Point(340, 36)
        Me.LblInfoProcessRange.Name = "LblInfoProcessRange"
        Me.LblInfoProcessRange.Size = New System.Drawing.Size(69, 16)
        Me.LblInfoProcessRange.TabIndex = 344
        Me.LblInfoProcessRange.Text = "Process:"
        Me.LblInfoProcessRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelScaling
        '
        Me.PanelScaling.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelScaling.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelScaling.Controls.Add(Me.lblOhmsNote)
        Me.PanelScaling.Controls.Add(Me.lblPreProcess_1)
        Me.PanelScaling.Controls.Add(Me.lblTwoPointScale)
        Me.PanelScaling.Controls.Add(Me.lblLowScalePoint)
        Me.PanelScaling.Controls.Add(Me.lblHighScalePoint)
        Me.PanelScaling.Controls.Add(Me.ProfileInHi)
        Me.PanelScaling.Controls.Add(Me.ProfileInLo)
        Me.PanelScaling.Controls.Add(Me.LblProfileInUnits)
        Me.PanelScaling.Controls.Add(Me.Panel15)
        Me.PanelScaling.Location = New System.Drawing.Point(3, 58)
        Me.PanelScaling.Name = "PanelScaling"
        Me.PanelScaling.Size = New System.Drawing.Size(551, 90)
        Me.PanelScaling.TabIndex = 342
        '
        'lblOhmsNote
        '
        Me.lblOhmsNote.AutoSize = True
        Me.lblOhmsNote.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOhmsNote.Location = New System.Drawing.Point(133, 4)
        Me.lblOhmsNote.Name = "lblOhmsNote"
        Me.lblOhmsNote.Size = New System.Drawing.Size(261, 16)
        Me.lblOhmsNote.TabIndex = 343
        Me.lblOhmsNote.Text = "Minimum measurement ≈ 10 Ohms "
        '
        'lblPreProcess_1
        '
        Me.lblPreProcess_1.AutoSize = True
        Me.lblPreProcess_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreProcess_1.Location = New System.Drawing.Point(139, 18)
        Me.lblPreProcess_1.Name = "lblPreProcess_1"
        Me.lblPreProcess_1.Size = New System.Drawing.Size(82, 16)
        Me.lblPreProcess_1.TabIndex = 342
        Me.lblPreProcess_1.Text = "Pre Process"
        '
        'lblTwoPointScale
        '
        Me.lblTwoPointScale.AutoSize = True
        Me.lblTwoPointScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTwoPointScale.ForeColor = System.Drawing.Color.Black
        Me.lblTwoPointScale.Location = New System.Drawing.Point(3, 5)
        Me.lblTwoPointScale.Name = "lblTwoPointScale"
        Me.lblTwoPointScale.Size = New System.Drawing.Size(124, 16)
        Me.lblTwoPointScale.TabIndex = 341
        Me.lblTwoPointScale.Text = "Two Point Scale:"
        '
        'lblLowScalePoint
        '
        Me.lblLowScalePoint.AutoSize = True
        Me.lblLowScalePoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowScalePoint.Location = New System.Drawing.Point(3, 39)
        Me.lblLowScalePoint.Name = "lblLowScalePoint"
        Me.lblLowScalePoint.Size = New System.Drawing.Size(106, 16)
        Me.lblLowScalePoint.TabIndex = 335
        Me.lblLowScalePoint.Text = "Low Scale Point:"
        '
        'lblHighScalePoint
        '
        Me.lblHighScalePoint.AutoSize = True
        Me.lblHighScalePoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighScalePoint.Location = New System.Drawing.Point(3, 63)
        Me.lblHighScalePoint.Name = "lblHighScalePoint"
        Me.lblHighScalePoint.Size = New System.Drawing.Size(110, 16)
        Me.lblHighScalePoint.TabIndex = 336
        Me.lblHighScalePoint.Text = "High Scale Point:"
        '
        'ProfileInHi
        '
        Me.ProfileInHi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileInHi.DecimalPlaces = 2
        Me.ProfileInHi.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileInHi.ForeColor = System.Drawing.Color.Blue
        Me.ProfileInHi.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ProfileInHi.Location = New System.Drawing.Point(142, 61)
        Me.ProfileInHi.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.ProfileInHi.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.ProfileInHi.Name = "ProfileInHi"
        Me.ProfileInHi.Size = New System.Drawing.Size(111, 22)
        Me.ProfileInHi.TabIndex = 340
        Me.ProfileInHi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileInHi.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'ProfileInLo
        '
        Me.ProfileInLo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileInLo.DecimalPlaces = 2
        Me.ProfileInLo.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileInLo.ForeColor = System.Drawing.Color.Blue
        Me.ProfileInLo.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ProfileInLo.Location = New System.Drawing.Point(142, 37)
        Me.ProfileInLo.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.ProfileInLo.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.ProfileInLo.Name = "ProfileInLo"
        Me.ProfileInLo.Size = New System.Drawing.Size(111, 22)
        Me.ProfileInLo.TabIndex = 339
        Me.ProfileInLo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblProfileInUnits
        '
        Me.LblProfileInUnits.AutoSize = True
        Me.LblProfileInUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProfileInUnits.ForeColor = System.Drawing.Color.Black
        Me.LblProfileInUnits.Location = New System.Drawing.Point(232, 18)
        Me.LblProfileInUnits.Name = "LblProfileInUnits"
        Me.LblProfileInUnits.Size = New System.Drawing.Size(21, 16)
        Me.LblProfileInUnits.TabIndex = 334
        Me.LblProfileInUnits.Text = "°C"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel15.Controls.Add(Me.lblPVUnits)
        Me.Panel15.Controls.Add(Me.ProfileOutHi)
        Me.Panel15.Controls.Add(Me.ProfileOutLo)
        Me.Panel15.Controls.Add(Me.lblProcessVariable_1)
        Me.Panel15.Controls.Add(Me.Label33)
        Me.Panel15.Controls.Add(Me.Label31)
        Me.Panel15.Location = New System.Drawing.Point(272, 3)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(266, 83)
        Me.Panel15.TabIndex = 335
        '
        'lblPVUnits
        '
        Me.lblPVUnits.AutoSize = True
        Me.lblPVUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPVUnits.ForeColor = System.Drawing.Color.Black
        Me.lblPVUnits.Location = New System.Drawing.Point(178, 15)
        Me.lblPVUnits.Name = "lblPVUnits"
        Me.lblPVUnits.Size = New System.Drawing.Size(21, 16)
        Me.lblPVUnits.TabIndex = 345
        Me.lblPVUnits.Text = "°C"
        '
        'ProfileOutHi
        '
        Me.ProfileOutHi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutHi.DecimalPlaces = 2
        Me.ProfileOutHi.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutHi.ForeColor = System.Drawing.Color.Crimson
        Me.ProfileOutHi.Location = New System.Drawing.Point(65, 58)
        Me.ProfileOutHi.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProfileOutHi.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.ProfileOutHi.Name = "ProfileOutHi"
        Me.ProfileOutHi.Size = New System.Drawing.Size(126, 22)
        Me.ProfileOutHi.TabIndex = 344
        Me.ProfileOutHi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileOutHi.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'ProfileOutLo
        '
        Me.ProfileOutLo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutLo.DecimalPlaces = 2
        Me.ProfileOutLo.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutLo.ForeColor = System.Drawing.Color.Crimson
        Me.ProfileOutLo.Location = New System.Drawing.Point(65, 34)
        Me.ProfileOutLo.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProfileOutLo.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.ProfileOutLo.Name = "ProfileOutLo"
        Me.ProfileOutLo.Size = New System.Drawing.Size(126, 22)
        Me.ProfileOutLo.TabIndex = 343
        Me.ProfileOutLo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblProcessVariable_1
        '
        Me.lblProcessVariable_1.AutoSize = True
        Me.lblProcessVariable_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessVariable_1.ForeColor = System.Drawing.Color.Black
        Me.lblProcessVariable_1.Location = New System.Drawing.Point(62, 15)
        Me.lblProcessVariable_1.Name = "lblProcessVariable_1"
        Me.lblProcessVariable_1.Size = New System.Drawing.Size(112, 16)
        Me.lblProcessVariable_1.TabIndex = 342
        Me.lblProcessVariable_1.Text = "Process Variable"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(17, 60)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(15, 16)
        Me.Label33.TabIndex = 338
        Me.Label33.Text = "="
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(17, 36)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(15, 16)
        Me.Label31.TabIndex = 337
        Me.Label31.Text = "="
        '
        'lblsensorrange_profile
        '
        Me.lblsensorrange_profile.AutoSize = True
        Me.lblsensorrange_profile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsensorrange_profile.ForeColor = System.Drawing.Color.Black
        Me.lblsensorrange_profile.Location = New System.Drawing.Point(5, 36)
        Me.lblsensorrange_profile.Name = "lblsensorrange_profile"
        Me.lblsensorrange_profile.Size = New System.Drawing.Size(97, 16)
        Me.lblsensorrange_profile.TabIndex = 341
        Me.lblsensorrange_profile.Text = "Pre Process:"
        Me.lblsensorrange_profile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CboPVUnits
        '
        Me.CboPVUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboPVUnits.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboPVUnits.Items.AddRange(New Object() {"", " inH2O", " inHg" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " ftH2O" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "mmH2O" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "mmHg" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "psi" & Global.Microsoft.VisualBasic.ChrW(9) & "    ", "bars" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "mbar" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "g/sqcm" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "kg/sqcm" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "Pa" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "kPa" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "torr" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "Atmosph           ", "Cuft/min" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "gal/min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "L/min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", " Impgal/min       ", " Cum/h              " & Global.Microsoft.VisualBasic.ChrW(9), "ft/s" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "m/s                   ", "gals/s" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "MMgal/d            ", " L/s                       ", "ML/d                   ", "Cuft/s" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " Cuft/d" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "Cum/s" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " Cum/d               ", " Impgal/h          ", "Impgal/d            ", " Deg C" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " Deg F" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " Deg R" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "Kelvin" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "mV" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "ohms" & Global.Microsoft.VisualBasic.ChrW(9) & "       " & Global.Microsoft.VisualBasic.ChrW(9), "Hz" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " mA                    ", "gal  " & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " L" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " Impgal" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "Cum" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "ft" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " m" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "bbl     " & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "in " & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "cm" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "mm" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", " s      " & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "h " & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "d                        ", "cSt" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "cP" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "uMho " & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "%" & Global.Microsoft.VisualBasic.ChrW(9) & "    ", "V" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "pH" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "g" & Global.Microsoft.VisualBasic.ChrW(9) & "     ", "kg" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "Met Ton" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "lb" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "STon" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "LTon" & Global.Microsoft.VisualBasic.ChrW(9) & "      ", "mS/cm" & Global.Microsoft.VisualBasic.ChrW(9) & " ", "uS/cm", "N" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "Nm" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "g/s" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "g/min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "g/h" & Global.Microsoft.VisualBasic.ChrW(9) & "      ", "kg/s" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "kg/min", "kg/h", "kg/d", "Met Ton/min", "Met Ton/h", "Met Ton/d", "lb/s" & Global.Microsoft.VisualBasic.ChrW(9), "lb/min", "lb/h", "lb/d", "STon/min", "STon/h", "STon/d", "LTon/h", "LTon/d", "datherm", "SGU", "g/Cucm", "kg/Cum", "lb/gal", "lb/Cuft", "g/mL", "kg/L", "g/L", "lb/Cuin", "STon/Cutd", "degTwad", "degBrix", "degBaum hv", "degBaum lt", "degAPI", "% sol-wt", "% sol-vol", "degBall", "proof/vol", "proof/mass", "bush", "Cuyd", "Cuft", "Cuin", "in/s", "in/min", "ft/min", "deg/s", "rev/s", "rpm", "m/h", "NmlCum/h", "NmlL/h", "StdCuft/min", "bbl(liq)", "Cuft/hr", "Cum/min", "bbl/s", "bbl/m", "bbl/h", "bbl/d", "gal/h", "impgal/s", "L/h", "ppm", "Mcal/h", "Mj/h", "Btu/h", "deg", "rad", "inH2O @ 60°C", "ug/L", "ug/Cum", "%Cs", "Vol%", "% Stm Quad", "ft.in 16", "Cuft/Lb", "pF", "mL/L", "uL/L", "% plato", "% LEL", "Mcal", "KO", "MJ", "Btu", "NmlCum", "Nm/L", "StdCuft", "ppb", "gal/d", "hL", "MPa", "inH2O @ 4°C", "mmH2O @ 4°C", "Not Used", "None", "UnKnown", "Spcl", "uV", "", "", ""})
        Me.CboPVUnits.Location = New System.Drawing.Point(481, 6)
        Me.CboPVUnits.Name = "CboPVUnits"
        Me.CboPVUnits.Size = New System.Drawing.Size(154, 23)
        Me.CboPVUnits.TabIndex = 333
        '
        'DataGridChannel
        '
        Me.DataGridChannel.AllowUserToAddRows = False
        Me.DataGridChannel.AllowUserToDeleteRows = False
        Me.DataGridChannel.AllowUserToResizeColumns = False
        Me.DataGridChannel.AllowUserToResizeRows = False
        Me.DataGridChannel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridChannel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridChannel.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridChannel.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGridChannel.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DataGridChannel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridChannel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridChannel.Location = New System.Drawing.Point(666, 1)
        Me.DataGridChannel.Name = "DataGridChannel"
        Me.DataGridChannel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridChannel.Size = New System.Drawing.Size(260, 221)
        Me.DataGridChannel.TabIndex = 338
        '
        'Sensor
        '
        Me.Sensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Sensor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sensor.Controls.Add(Me.Panel1)
        Me.Sensor.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sensor.Location = New System.Drawing.Point(4, 28)
        Me.Sensor.Name = "Sensor"
        Me.Sensor.Padding = New System.Windows.Forms.Padding(3)
        Me.Sensor.Size = New System.Drawing.Size(946, 229)
        Me.Sensor.TabIndex = 0
        Me.Sensor.Text = "Sensor"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Panel12)
        Me.Panel1.Controls.Add(Me.PanelSensorConfig)
        Me.Panel1.Controls.Add(Me.PanelSensorSelect)
        Me.Panel1.Location = New System.Drawing.Point(0, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(935, 210)
        Me.Panel1.TabIndex = 317
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label61)
        Me.Panel12.Controls.Add(Me.lblSetPoint)
        Me.Panel12.Controls.Add(Me.Setpoint)
        Me.Panel12.Controls.Add(Me.PresetInput)
        Me.Panel12.Location = New System.Drawing.Point(6, 172)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(916, 32)
        Me.Panel12.TabIndex = 337
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(6, 6)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(110, 16)
        Me.Label61.TabIndex = 336
        Me.Label61.Text = "Sensor Preset:"
        '
        'lblSetPoint
        '
        Me.lblSetPoint.AutoSize = True
        Me.lblSetPoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetPoint.ForeColor = System.Drawing.Color.Black
        Me.lblSetPoint.Location = New System.Drawing.Point(122, 6)
        Me.lblSetPoint.Name = "lblSetPoint"
        Me.lblSetPoint.Size = New System.Drawing.Size(121, 16)
        Me.lblSetPoint.TabIndex = 330
        Me.lblSetPoint.Text = "Setpoint (Eng Unit):"
        '
        'Setpoint
        '
        Me.Setpoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Setpoint.DecimalPlaces = 2
        Me.Setpoint.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Setpoint.ForeColor = System.Drawing.Color.Blue
        Me.Setpoint.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Setpoint.Location = New System.Drawing.Point(249, 6)
        Me.Setpoint.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.Setpoint.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.Setpoint.Name = "Setpoint"
        Me.Setpoint.Size = New System.Drawing.Size(126, 22)
        Me.Setpoint.TabIndex = 265
        Me.Setpoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PresetInput
        '
        Me.PresetInput.AutoSize = True
        Me.PresetInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetInput.ForeColor = System.Drawing.Color.Black
        Me.PresetInput.Location = New System.Drawing.Point(387, 5)
        Me.PresetInput.Name = "PresetInput"
        Me.PresetInput.Size = New System.Drawing.Size(219, 20)
        Me.PresetInput.TabIndex = 329
        Me.PresetInput.Text = "Preset Sensor Signal to Setpoint"
        Me.PresetInput.UseVisualStyleBackColor = True
        '
        'PanelSensorConfig
        '
        Me.PanelSensorConfig.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelSensorConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSensorConfig.Controls.Add(Me.butSenABurnLow)
        Me.PanelSensorConfig.Controls.Add(Me.butSenABurnHigh)
        Me.PanelSensorConfig.Controls.Add(Me.SensorA_Fail)
        Me.PanelSensorConfig.Controls.Add(Me.Panel_sensor_b)
        Me.PanelSensorConfig.Controls.Add(Me.SensorOffset)
        Me.PanelSensorConfig.Controls.Add(Me.SensorAFailLabel)
        Me.PanelSensorConfig.Controls.Add(Me.lblSenAOffset)
        Me.PanelSensorConfig.Font = New System.Drawing.Font("MS Reference Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelSensorConfig.Location = New System.Drawing.Point(6, 121)
        Me.PanelSensorConfig.Name = "PanelSensorConfig"
        Me.PanelSensorConfig.Size = New System.Drawing.Size(916, 45)
        Me.PanelSensorConfig.TabIndex = 335
        '
        'butSenABurnLow
        '
        Me.butSenABurnLow.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSenABurnLow.Location = New System.Drawing.Point(231, 15)
        Me.butSenABurnLow.Name = "butSenABurnLow"
        Me.butSenABurnLow.Size = New System.Drawing.Size(40, 25)
        Me.butSenABurnLow.TabIndex = 343
        Me.butSenABurnLow.Text = "Low"
        Me.butSenABurnLow.UseVisualStyleBackColor = True
        '
        'butSenABurnHigh
        '
        Me.butSenABurnHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSenABurnHigh.Location = New System.Drawing.Point(272, 15)
        Me.butSenABurnHigh.Name = "butSenABurnHigh"
        Me.butSenABurnHigh.Size = New System.Drawing.Size(40, 25)
        Me.butSenABurnHigh.TabIndex = 342
        Me.butSenABurnHigh.Text = "High"
        Me.butSenABurnHigh.UseVisualStyleBackColor = True
        '
        'SensorA_Fail
        '
        Me.SensorA_Fail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorA_Fail.DecimalPlaces = 2
        Me.SensorA_Fail.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorA_Fail.ForeColor = System.Drawing.Color.Blue
        Me.SensorA_Fail.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.SensorA_Fail.Location = New System.Drawing.Point(318, 18)
        Me.SensorA_Fail.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.SensorA_Fail.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.SensorA_Fail.Name = "SensorA_Fail"
        Me.SensorA_Fail.Size = New System.Drawing.Size(110, 22)
        Me.SensorA_Fail.TabIndex = 341
        Me.SensorA_Fail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SensorA_Fail.Value = New Decimal(New Integer() {12000, 0, 0, 0})
        '
        'Panel_sensor_b
        '
        Me.Panel_sensor_b.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel_sensor_b.Controls.Add(Me.butSenBBurnLow)
        Me.Panel_sensor_b.Controls.Add(Me.butSenBBurnHigh)
        Me.Panel_sensor_b.Controls.Add(Me.lblSenBFail)
        Me.Panel_sensor_b.Controls.Add(Me.SensorB_fail)
        Me.Panel_sensor_b.Controls.Add(Me.SensorOffset_2)
        Me.Panel_sensor_b.Controls.Add(Me.lblSenBOffset)
        Me.Panel_sensor_b.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_sensor_b.Location = New System.Drawing.Point(459, 0)
        Me.Panel_sensor_b.Name = "Panel_sensor_b"
        Me.Panel_sensor_b.Size = New System.Drawing.Size(456, 45)
        Me.Panel_sensor_b.TabIndex = 340
        '
        'butSenBBurnLow
        '
        Me.butSenBBurnLow.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSenBBurnLow.Location = New System.Drawing.Point(236, 17)
        Me.butSenBBurnLow.Name = "butSenBBurnLow"
        Me.butSenBBurnLow.Size = New System.Drawing.Size(40, 25)
        Me.butSenBBurnLow.TabIndex = 345
        Me.butSenBBurnLow.Text = "Low"
        Me.butSenBBurnLow.UseVisualStyleBackColor = True
        '
        'butSenBBurnHigh
        '
        Me.butSenBBurnHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSenBBurnHigh.Location = New System.Drawing.Point(277, 17)
        Me.butSenBBurnHigh.Name = "butSenBBurnHigh"
        Me.butSenBBurnHigh.Size = New System.Drawing.Size(40, 25)
        Me.butSenBBurnHigh.TabIndex = 344
        Me.butSenBBurnHigh.Text = "High"
        Me.butSenBBurnHigh.UseVisualStyleBackColor = True
        '
        'lblSenBFail
        '
        Me.lblSenBFail.AutoSize = True
        Me.lblSenBFail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenBFail.ForeColor = System.Drawing.Color.Black
        Me.lblSenBFail.Location = New System.Drawing.Point(233, 1)
        Me.lblSenBFail.Name = "lblSenBFail"
        Me.lblSenBFail.Size = New System.Drawing.Size(203, 16)
        Me.lblSenBFail.TabIndex = 342
        Me.lblSenBFail.Text = "Sensor B Burnout (Eng Unit):"
        '
        'SensorB_fail
        '
        Me.SensorB_fail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorB_fail.DecimalPlaces = 2
        Me.SensorB_fail.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorB_fail.ForeColor = System.Drawing.Color.Blue
        Me.SensorB_fail.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.SensorB_fail.Location = New System.Drawing.Point(323, 18)
        Me.SensorB_fail.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.SensorB_fail.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.SensorB_fail.Name = "SensorB_fail"
        Me.SensorB_fail.Size = New System.Drawing.Size(110, 22)
        Me.SensorB_fail.TabIndex = 342
        Me.SensorB_fail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SensorB_fail.Value = New Decimal(New Integer() {12000, 0, 0, 0})
        '
        'SensorOffset_2
        '
        Me.SensorOffset_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorOffset_2.DecimalPlaces = 2
        Me.SensorOffset_2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!)
        Me.SensorOffset_2.ForeColor = System.Drawing.Color.Blue
        Me.SensorOffset_2.Location = New System.Drawing.Point(13, 18)
        Me.SensorOffset_2.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
    End Sub

End Class
