Partial Class DM670PM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ExitCal.Location = New System.Drawing.Point(964, 35)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(147, 22)
        Me.ExitCal.TabIndex = 237
        Me.ExitCal.Text = "EXIT CAL"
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Transducer)
        Me.TabControl1.Controls.Add(Me.Sensor)
        Me.TabControl1.Controls.Add(Me.Relay)
        Me.TabControl1.Controls.Add(Me.DisplayOptions)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(8, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(950, 489)
        Me.TabControl1.TabIndex = 194
        '
        'Transducer
        '
        Me.Transducer.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Transducer.Controls.Add(Me.TransducerPanel)
        Me.Transducer.Controls.Add(Me.Label60)
        Me.Transducer.Controls.Add(Me.PresetInput)
        Me.Transducer.Controls.Add(Me.PanelPresetPressure)
        Me.Transducer.Location = New System.Drawing.Point(4, 25)
        Me.Transducer.Name = "Transducer"
        Me.Transducer.Size = New System.Drawing.Size(942, 460)
        Me.Transducer.TabIndex = 6
        Me.Transducer.Text = "Transducer Options"
        '
        'TransducerPanel
        '
        Me.TransducerPanel.BackColor = System.Drawing.Color.Transparent
        Me.TransducerPanel.Controls.Add(Me.PanelPresetOffset)
        Me.TransducerPanel.Controls.Add(Me.PanelSignalSet)
        Me.TransducerPanel.Controls.Add(Me.UserCorrection)
        Me.TransducerPanel.Controls.Add(Me.PanelCorrect)
        Me.TransducerPanel.Location = New System.Drawing.Point(9, 14)
        Me.TransducerPanel.Name = "TransducerPanel"
        Me.TransducerPanel.Size = New System.Drawing.Size(926, 396)
        Me.TransducerPanel.TabIndex = 444
        '
        'PanelPresetOffset
        '
        Me.PanelPresetOffset.Controls.Add(Me.Label32)
        Me.PanelPresetOffset.Controls.Add(Me.Label27)
        Me.PanelPresetOffset.Controls.Add(Me.Label29)
        Me.PanelPresetOffset.Controls.Add(Me.Label28)
        Me.PanelPresetOffset.Controls.Add(Me.offset_setpoint_value)
        Me.PanelPresetOffset.Location = New System.Drawing.Point(6, 352)
        Me.PanelPresetOffset.Name = "PanelPresetOffset"
        Me.PanelPresetOffset.Size = New System.Drawing.Size(914, 39)
        Me.PanelPresetOffset.TabIndex = 451
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(158, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(315, 16)
        Me.Label32.TabIndex = 451
        Me.Label32.Text = "Note: Not recommend for use with non-linear scaling"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(498, 9)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(157, 16)
        Me.Label27.TabIndex = 450
        Me.Label27.Text = "Pressure Offset Setpoint :"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(9, 7)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(165, 21)
        Me.Label29.TabIndex = 444
        Me.Label29.Text = "Pressure Offset :"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(786, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(36, 22)
        Me.Label28.TabIndex = 449
        Me.Label28.Text = "bar"
        '
        'offset_setpoint_value
        '
        Me.offset_setpoint_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.offset_setpoint_value.DecimalPlaces = 3
        Me.offset_setpoint_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.offset_setpoint_value.ForeColor = System.Drawing.Color.Red
        Me.offset_setpoint_value.Location = New System.Drawing.Point(670, 5)
        Me.offset_setpoint_value.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.offset_setpoint_value.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.offset_setpoint_value.Name = "offset_setpoint_value"
        Me.offset_setpoint_value.Size = New System.Drawing.Size(110, 24)
        Me.offset_setpoint_value.TabIndex = 448
        Me.offset_setpoint_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelSignalSet
        '
        Me.PanelSignalSet.BackColor = System.Drawing.Color.Transparent
        Me.PanelSignalSet.Controls.Add(Me.Label33)
        Me.PanelSignalSet.Controls.Add(Me.Label42)
        Me.PanelSignalSet.Controls.Add(Me.lblPressureRangeBarHi)
        Me.PanelSignalSet.Controls.Add(Me.Label83)
        Me.PanelSignalSet.Controls.Add(Me.lblPressureRangeBarlo)
        Me.PanelSignalSet.Controls.Add(Me.lblGaugeAbsolute)
        Me.PanelSignalSet.Location = New System.Drawing.Point(6, 3)
        Me.PanelSignalSet.Name = "PanelSignalSet"
        Me.PanelSignalSet.Size = New System.Drawing.Size(914, 78)
        Me.PanelSignalSet.TabIndex = 426
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(302, 7)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(162, 18)
        Me.Label33.TabIndex = 433
        Me.Label33.Text = "Tx Pressure Range :"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(421, 37)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(19, 16)
        Me.Label42.TabIndex = 441
        Me.Label42.Text = "to"
        '
        'lblPressureRangeBarHi
        '
        Me.lblPressureRangeBarHi.BackColor = System.Drawing.Color.White
        Me.lblPressureRangeBarHi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPressureRangeBarHi.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPressureRangeBarHi.ForeColor = System.Drawing.Color.Red
        Me.lblPressureRangeBarHi.Location = New System.Drawing.Point(446, 32)
        Me.lblPressureRangeBarHi.Name = "lblPressureRangeBarHi"
        Me.lblPressureRangeBarHi.Size = New System.Drawing.Size(100, 25)
        Me.lblPressureRangeBarHi.TabIndex = 440
        Me.lblPressureRangeBarHi.Text = "1.000"
        Me.lblPressureRangeBarHi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(552, 37)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(31, 16)
        Me.Label83.TabIndex = 408
        Me.Label83.Text = "bar"
        '
        'lblPressureRangeBarlo
        '
        Me.lblPressureRangeBarlo.BackColor = System.Drawing.Color.White
        Me.lblPressureRangeBarlo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPressureRangeBarlo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPressureRangeBarlo.ForeColor = System.Drawing.Color.Red
        Me.lblPressureRangeBarlo.Location = New System.Drawing.Point(305, 32)
        Me.lblPressureRangeBarlo.Name = "lblPressureRangeBarlo"
        Me.lblPressureRangeBarlo.Size = New System.Drawing.Size(110, 25)
        Me.lblPressureRangeBarlo.TabIndex = 406
        Me.lblPressureRangeBarlo.Text = "0.000"
        Me.lblPressureRangeBarlo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaugeAbsolute
        '
        Me.lblGaugeAbsolute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGaugeAbsolute.ForeColor = System.Drawing.Color.Black
        Me.lblGaugeAbsolute.Location = New System.Drawing.Point(9, 9)
        Me.lblGaugeAbsolute.Name = "lblGaugeAbsolute"
        Me.lblGaugeAbsolute.Size = New System.Drawing.Size(281, 16)
        Me.lblGaugeAbsolute.TabIndex = 405
        Me.lblGaugeAbsolute.Text = "GAUGE"
        Me.lblGaugeAbsolute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UserCorrection
        '
        Me.UserCorrection.AutoSize = True
        Me.UserCorrection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserCorrection.ForeColor = System.Drawing.Color.Black
        Me.UserCorrection.Location = New System.Drawing.Point(18, 82)
        Me.UserCorrection.Name = "UserCorrection"
        Me.UserCorrection.Size = New System.Drawing.Size(161, 20)
        Me.UserCorrection.TabIndex = 439
        Me.UserCorrection.Text = "Apply User Calibration"
        Me.UserCorrection.UseVisualStyleBackColor = True
        '
        'PanelCorrect
        '
        Me.PanelCorrect.BackColor = System.Drawing.Color.Transparent
        Me.PanelCorrect.Controls.Add(Me.Label5)
        Me.PanelCorrect.Controls.Add(Me.Import_Correction)
        Me.PanelCorrect.Controls.Add(Me.Export_Correction)
        Me.PanelCorrect.Controls.Add(Me.ActiveSamplePanel)
        Me.PanelCorrect.Controls.Add(Me.Label14)
        Me.PanelCorrect.Controls.Add(Me.CalSample)
        Me.PanelCorrect.Controls.Add(Me.Grid)
        Me.PanelCorrect.Controls.Add(Me.Label36)
        Me.PanelCorrect.Controls.Add(Me.NumberCalPoint)
        Me.PanelCorrect.Location = New System.Drawing.Point(6, 112)
        Me.PanelCorrect.Name = "PanelCorrect"
        Me.PanelCorrect.Size = New System.Drawing.Size(914, 234)
        Me.PanelCorrect.TabIndex = 427
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(498, 204)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(224, 21)
        Me.Label5.TabIndex = 452
        Me.Label5.Text = "Export/ Import User Cal to File"
        '
        'Import_Correction
        '
        Me.Import_Correction.Location = New System.Drawing.Point(826, 201)
        Me.Import_Correction.Name = "Import_Correction"
        Me.Import_Correction.Size = New System.Drawing.Size(84, 24)
        Me.Import_Correction.TabIndex = 451
        Me.Import_Correction.Text = "Import"
        Me.Import_Correction.UseVisualStyleBackColor = True
        '
        'Export_Correction
        '
        Me.Export_Correction.Location = New System.Drawing.Point(736, 201)
        Me.Export_Correction.Name = "Export_Correction"
        Me.Export_Correction.Size = New System.Drawing.Size(84, 24)
        Me.Export_Correction.TabIndex = 450
        Me.Export_Correction.Text = "Export"
        Me.Export_Correction.UseVisualStyleBackColor = True
        '
        'ActiveSamplePanel
        '
        Me.ActiveSamplePanel.Controls.Add(Me.RawPressure)
        Me.ActiveSamplePanel.Controls.Add(Me.Label105)
        Me.ActiveSamplePanel.Location = New System.Drawing.Point(45, 119)
        Me.ActiveSamplePanel.Name = "ActiveSamplePanel"
        Me.ActiveSamplePanel.Size = New System.Drawing.Size(226, 51)
        Me.ActiveSamplePanel.TabIndex = 432
        '
        'RawPressure
        '
        Me.RawPressure.BackColor = System.Drawing.Color.White
        Me.RawPressure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RawPressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RawPressure.ForeColor = System.Drawing.Color.Blue
        Me.RawPressure.Location = New System.Drawing.Point(103, 12)
        Me.RawPressure.Name = "RawPressure"
        Me.RawPressure.Size = New System.Drawing.Size(112, 26)
        Me.RawPressure.TabIndex = 283
        Me.RawPressure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label105
        '
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label105.Location = New System.Drawing.Point(14, 15)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(68, 21)
        Me.Label105.TabIndex = 260
        Me.Label105.Text = "Sample :"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(262, 21)
        Me.Label14.TabIndex = 284
        Me.Label14.Text = "(2 to 5) Point User Calibration :"
        '
        'CalSample
        '
        Me.CalSample.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CalSample.Location = New System.Drawing.Point(148, 83)
        Me.CalSample.Name = "CalSample"
        Me.CalSample.Size = New System.Drawing.Size(112, 30)
        Me.CalSample.TabIndex = 282
        Me.CalSample.Text = "Active Sample"
        Me.CalSample.UseVisualStyleBackColor = False
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.AllowUserToResizeColumns = False
        Me.Grid.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.NullValue = Nothing
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.Grid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.NullValue = Nothing
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle13
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.Grid.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Grid.Location = New System.Drawing.Point(293, 14)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.Grid.RowHeadersVisible = False
        Me.Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.NullValue = Nothing
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.Grid.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Grid.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(605, 156)
        Me.Grid.TabIndex = 280
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(121, 57)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(74, 16)
        Me.Label36.TabIndex = 278
        Me.Label36.Text = "Cal Points :"
        '
        'NumberCalPoint
        '
        Me.NumberCalPoint.Location = New System.Drawing.Point(201, 55)
        Me.NumberCalPoint.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumberCalPoint.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumberCalPoint.Name = "NumberCalPoint"
        Me.NumberCalPoint.Size = New System.Drawing.Size(59, 22)
        Me.NumberCalPoint.TabIndex = 277
        Me.NumberCalPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumberCalPoint.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(23, 424)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(165, 21)
        Me.Label60.TabIndex = 443
        Me.Label60.Text = "Preset Pressure :"
        '
        'PresetInput
        '
        Me.PresetInput.AutoSize = True
        Me.PresetInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetInput.ForeColor = System.Drawing.Color.Black
        Me.PresetInput.Location = New System.Drawing.Point(320, 425)
        Me.PresetInput.Name = "PresetInput"
        Me.PresetInput.Size = New System.Drawing.Size(69, 20)
        Me.PresetInput.TabIndex = 442
        Me.PresetInput.Text = "Preset "
        Me.PresetInput.UseVisualStyleBackColor = True
        '
        'PanelPresetPressure
        '
        Me.PanelPresetPressure.BackColor = System.Drawing.Color.Transparent
        Me.PanelPresetPressure.Controls.Add(Me.ButtonSetPreset)
        Me.PanelPresetPressure.Controls.Add(Me.Label99)
        Me.PanelPresetPressure.Controls.Add(Me.PresetValue)
        Me.PanelPresetPressure.Controls.Add(Me.Label88)
        Me.PanelPresetPressure.Location = New System.Drawing.Point(437, 416)
        Me.PanelPresetPressure.Name = "PanelPresetPressure"
        Me.PanelPresetPressure.Size = New System.Drawing.Size(498, 39)
        Me.PanelPresetPressure.TabIndex = 441
        '
        'ButtonSetPreset
        '
        Me.ButtonSetPreset.Location = New System.Drawing.Point(404, 6)
        Me.ButtonSetPreset.Name = "ButtonSetPreset"
        Me.ButtonSetPreset.Size = New System.Drawing.Size(84, 24)
        Me.ButtonSetPreset.TabIndex = 445
        Me.ButtonSetPreset.Text = "Update"
        Me.ButtonSetPreset.UseVisualStyleBackColor = True
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Black
        Me.Label99.Location = New System.Drawing.Point(364, 8)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(29, 18)
        Me.Label99.TabIndex = 439
        Me.Label99.Text = "bar"
        '
        'PresetValue
        '
        Me.PresetValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PresetValue.DecimalPlaces = 3
        Me.PresetValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetValue.ForeColor = System.Drawing.Color.Red
        Me.PresetValue.Location = New System.Drawing.Point(248, 6)
        Me.PresetValue.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.PresetValue.Minimum = New Decimal(New Integer() {2, 0, 0, -2147483648})
        Me.PresetValue.Name = "PresetValue"
        Me.PresetValue.Size = New System.Drawing.Size(110, 24)
        Me.PresetValue.TabIndex = 436
        Me.PresetValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(76, 10)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(166, 16)
        Me.Label88.TabIndex = 429
        Me.Label88.Text = "Preset Transducer Signal :"
        '
        'Sensor
        '
        Me.Sensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Sensor.Controls.Add(Me.Panel9)
        Me.Sensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sensor.Location = New System.Drawing.Point(4, 25)
        Me.Sensor.Name = "Sensor"
        Me.Sensor.Padding = New System.Windows.Forms.Padding(3)
        Me.Sensor.Size = New System.Drawing.Size(942, 460)
        Me.Sensor.TabIndex = 0
        Me.Sensor.Text = "Process Scaling"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.Controls.Add(Me.Panel_area)
        Me.Panel9.Controls.Add(Me.Label34)
        Me.Panel9.Controls.Add(Me.panelUserSetScale)
        Me.Panel9.Controls.Add(Me.cboSelectUnits)
        Me.Panel9.Controls.Add(Me.PanelstdDisplayRange)
        Me.Panel9.Controls.Add(Me.cboDecimalPlaces)
        Me.Panel9.Controls.Add(Me.Label25)
        Me.Panel9.Controls.Add(Me.DisplayRange)
        Me.Panel9.Controls.Add(Me.PanelXY)
        Me.Panel9.Controls.Add(Me.PanelNullDigits)
        Me.Panel9.Controls.Add(Me.DataGridProfile)
        Me.Panel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(3, 6)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(929, 436)
        Me.Panel9.TabIndex = 326
        '
        'Panel_area
        '
        Me.Panel_area.Controls.Add(Me.Label41)
        Me.Panel_area.Controls.Add(Me.Label40)
        Me.Panel_area.Controls.Add(Me.Label38)
        Me.Panel_area.Controls.Add(Me.Label37)
        Me.Panel_area.Controls.Add(Me.sq_in)
        Me.Panel_area.Controls.Add(Me.sq_m)
        Me.Panel_area.Controls.Add(Me.sq_cm)
        Me.Panel_area.Controls.Add(Me.sq_mm)
        Me.Panel_area.Controls.Add(Me.Label35)
        Me.Panel_area.Location = New System.Drawing.Point(8, 76)
        Me.Panel_area.Name = "Panel_area"
        Me.Panel_area.Size = New System.Drawing.Size(611, 62)
        Me.Panel_area.TabIndex = 430
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(224, 42)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(36, 16)
        Me.Label41.TabIndex = 443
        Me.Label41.Text = "sq in"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(571, 9)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(37, 16)
        Me.Label40.TabIndex = 442
        Me.Label40.Text = "sq M"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(400, 9)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(44, 16)
        Me.Label38.TabIndex = 441
        Me.Label38.Text = "sq cm"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(219, 10)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(48, 16)
        Me.Label37.TabIndex = 440
        Me.Label37.Text = "sq mm"
        '
        'sq_in
        '
        Me.sq_in.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sq_in.DecimalPlaces = 3
        Me.sq_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sq_in.ForeColor = System.Drawing.Color.Blue
        Me.sq_in.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.sq_in.Location = New System.Drawing.Point(102, 31)
        Me.sq_in.Maximum = New Decimal(New Integer() {-505971202, 3608, 0, 655360})
        Me.sq_in.Minimum = New Decimal(New Integer() {-480093794, 360, 0, 917504})
        Me.sq_in.Name = "sq_in"
        Me.sq_in.Size = New System.Drawing.Size(114, 24)
        Me.sq_in.TabIndex = 439
        Me.sq_in.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.sq_in.Value = New Decimal(New Integer() {155000, 0, 0, 262144})
        '
        'sq_m
        '
        Me.sq_m.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sq_m.DecimalPlaces = 7
        Me.sq_m.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sq_m.ForeColor = System.Drawing.Color.Blue
        Me.sq_m.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.sq_m.Location = New System.Drawing.Point(450, 5)
        Me.sq_m.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sq_m.Minimum = New Decimal(New Integer() {10, 0, 0, 393216})
        Me.sq_m.Name = "sq_m"
        Me.sq_m.Size = New System.Drawing.Size(114, 24)
        Me.sq_m.TabIndex = 438
        Me.sq_m.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.sq_m.Value = New Decimal(New Integer() {100, 0, 0, 262144})
        '
        'sq_cm
        '
        Me.sq_cm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sq_cm.DecimalPlaces = 3
        Me.sq_cm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sq_cm.ForeColor = System.Drawing.Color.Blue
        Me.sq_cm.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.sq_cm.Location = New System.Drawing.Point(273, 5)
        Me.sq_cm.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.sq_cm.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.sq_cm.Name = "sq_cm"
        Me.sq_cm.Size = New System.Drawing.Size(121, 24)
        Me.sq_cm.TabIndex = 437
        Me.sq_cm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.sq_cm.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'sq_mm
        '
        Me.sq_mm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sq_mm.DecimalPlaces = 1
        Me.sq_mm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sq_mm.ForeColor = System.Drawing.Color.Blue
        Me.sq_mm.Location = New System.Drawing.Point(102, 5)
        Me.sq_mm.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.sq_mm.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.sq_mm.Name = "sq_mm"
        Me.sq_mm.Size = New System.Drawing.Size(114, 24)
        Me.sq_mm.TabIndex = 436
        Me.sq_mm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.sq_mm.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(11, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(85, 16)
        Me.Label35.TabIndex = 430
        Me.Label35.Text = "Ram Area :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(19, 48)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(156, 16)
        Me.Label34.TabIndex = 429
        Me.Label34.Text = "Select Display Units :"
        '
        'panelUserSetScale
        '
        Me.panelUserSetScale.Controls.Add(Me.hiScaleBar)
        Me.panelUserSetScale.Controls.Add(Me.loScaleBar)
        Me.panelUserSetScale.Controls.Add(Me.Label85)
        Me.panelUserSetScale.Controls.Add(Me.PV_units)
        Me.panelUserSetScale.Controls.Add(Me.High_display)
        Me.panelUserSetScale.Controls.Add(Me.lo_display)
        Me.panelUserSetScale.Controls.Add(Me.Label82)
        Me.panelUserSetScale.Controls.Add(Me.Label66)
        Me.panelUserSetScale.Controls.Add(Me.Label63)
        Me.panelUserSetScale.Controls.Add(Me.Label12)
        Me.panelUserSetScale.Controls.Add(Me.Label10)
        Me.panelUserSetScale.Location = New System.Drawing.Point(8, 193)
        Me.panelUserSetScale.Name = "panelUserSetScale"
        Me.panelUserSetScale.Size = New System.Drawing.Size(615, 59)
        Me.panelUserSetScale.TabIndex = 428
        '
        'hiScaleBar
        '
        Me.hiScaleBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.hiScaleBar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hiScaleBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hiScaleBar.ForeColor = System.Drawing.Color.Blue
        Me.hiScaleBar.Location = New System.Drawing.Point(188, 30)
        Me.hiScaleBar.MaxLength = 10
        Me.hiScaleBar.Name = "hiScaleBar"
        Me.hiScaleBar.ReadOnly = True
        Me.hiScaleBar.Size = New System.Drawing.Size(113, 22)
        Me.hiScaleBar.TabIndex = 440
        Me.hiScaleBar.Text = "  "
        Me.hiScaleBar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.hiScaleBar.WordWrap = False
        '
        'loScaleBar
        '
        Me.loScaleBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.loScaleBar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.loScaleBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loScaleBar.ForeColor = System.Drawing.Color.Blue
        Me.loScaleBar.Location = New System.Drawing.Point(188, 3)
        Me.loScaleBar.MaxLength = 10
        Me.loScaleBar.Name = "loScaleBar"
        Me.loScaleBar.ReadOnly = True
        Me.loScaleBar.Size = New System.Drawing.Size(113, 22)
        Me.loScaleBar.TabIndex = 439
        Me.loScaleBar.Text = "  "
        Me.loScaleBar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.loScaleBar.WordWrap = False
        '
        'Label85
        '
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.Location = New System.Drawing.Point(512, 2)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(91, 16)
        Me.Label85.TabIndex = 438
        Me.Label85.Text = "Units :"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PV_units
        '
        Me.PV_units.BackColor = System.Drawing.Color.AliceBlue
        Me.PV_units.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PV_units.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PV_units.ForeColor = System.Drawing.Color.Blue
        Me.PV_units.Location = New System.Drawing.Point(512, 20)
        Me.PV_units.MaxLength = 8
        Me.PV_units.Name = "PV_units"
        Me.PV_units.Size = New System.Drawing.Size(91, 22)
        Me.PV_units.TabIndex = 437
        Me.PV_units.Text = " ? "
        Me.PV_units.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PV_units.WordWrap = False
        '
        'High_display
        '
        Me.High_display.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.High_display.DecimalPlaces = 3
        Me.High_display.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.High_display.ForeColor = System.Drawing.Color.Blue
        Me.High_display.Location = New System.Drawing.Point(351, 32)
        Me.High_display.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.High_display.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.High_display.Name = "High_display"
        Me.High_display.Size = New System.Drawing.Size(139, 24)
        Me.High_display.TabIndex = 436
        Me.High_display.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.High_display.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lo_display
        '
        Me.lo_display.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lo_display.DecimalPlaces = 3
        Me.lo_display.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lo_display.ForeColor = System.Drawing.Color.Blue
        Me.lo_display.Location = New System.Drawing.Point(351, 1)
        Me.lo_display.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.lo_display.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.lo_display.Name = "lo_display"
        Me.lo_display.Size = New System.Drawing.Size(139, 24)
        Me.lo_display.TabIndex = 435
        Me.lo_display.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(307, 36)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(38, 16)
        Me.Label82.TabIndex = 432
        Me.Label82.Text = "bar ="
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(106, 32)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(80, 16)
        Me.Label66.TabIndex = 431
        Me.Label66.Text = "High Scale :"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(110, 5)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(76, 16)
        Me.Label63.TabIndex = 430
        Me.Label63.Text = "Low Scale :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(307, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 16)
        Me.Label12.TabIndex = 429
        Me.Label12.Text = "bar ="
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(11, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 16)
        Me.Label10.TabIndex = 389
        Me.Label10.Text = "User Scale :"
        '
        'cboSelectUnits
        '
        Me.cboSelectUnits.AutoCompleteCustomSource.AddRange(New String() {"bar", "mbar" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "(millibar)", "hPa                               (hectopascal)", "PSI " & Global.Microsoft.VisualBasic.ChrW(9) & " " & Global.Microsoft.VisualBasic.ChrW(9) & "(" &
            "pounds per sq inch)", "Pa               " & Global.Microsoft.VisualBasic.ChrW(9) & "(pascal)", "kPa             " & Global.Microsoft.VisualBasic.ChrW(9) & "(kilopascal)", "MPa          " & Global.Microsoft.VisualBasic.ChrW(9) & " " & Global.Microsoft.VisualBasic.ChrW(9) & "(megapascal)", "kg/m2   " & Global.Microsoft.VisualBasic.ChrW(9) & "                   (kilograms force per sq " &
            "M)", "kg/cm2 " & Global.Microsoft.VisualBasic.ChrW(9) & "                   (kilograms force per sq cm)", "kg/mm2" & Global.Microsoft.VisualBasic.ChrW(9) & "                   (kilograms force per sq mm)", "atm" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "(standard atmosphere)", "User Custom Range"})
        Me.cboSelectUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelectUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSelectUnits.FormattingEnabled = True
        Me.cboSelectUnits.Items.AddRange(New Object() {"Custom (user set scale)" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9), "bar", "PSI (pounds per sq inch)", "mbar (millibar)", "hPa (hectorpascal)", "Pa (pascal)", "kPa (kilopascal)", "MPa (megapascal)", "kgf/M" & Global.Microsoft.VisualBasic.ChrW(178) & " (kilograms force per sq M)", "kgf/cm" & Global.Microsoft.VisualBasic.ChrW(178) & " (kilograms force per sq cm)", "kgf/mm" & Global.Microsoft.VisualBasic.ChrW(178) & " (kilograms force per sq mm)", "atm (standard atmosphere)", "-", "-", "-", "-", "-", "-", "-", "-", "kN (force)", "N (force)", "kgf (kilogram force)", "tnf (ton force metric)"})
        Me.cboSelectUnits.Location = New System.Drawing.Point(177, 43)
        Me.cboSelectUnits.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboSelectUnits.Name = "cboSelectUnits"
        Me.cboSelectUnits.Size = New System.Drawing.Size(339, 26)
        Me.cboSelectUnits.TabIndex = 427
        '
        'PanelstdDisplayRange
        '
        Me.PanelstdDisplayRange.BackColor = System.Drawing.Color.Transparent
        Me.PanelstdDisplayRange.Controls.Add(Me.Label8)
        Me.PanelstdDisplayRange.Controls.Add(Me.stdPressure_units)
        Me.PanelstdDisplayRange.Controls.Add(Me.range_type)
        Me.PanelstdDisplayRange.Controls.Add(Me.max_unit_pressure)
        Me.PanelstdDisplayRange.Controls.Add(Me.min_unit_pressure)
        Me.PanelstdDisplayRange.Location = New System.Drawing.Point(8, 144)
        Me.PanelstdDisplayRange.Name = "PanelstdDisplayRange"
        Me.PanelstdDisplayRange.Size = New System.Drawing.Size(615, 30)
        Me.PanelstdDisplayRange.TabIndex = 426
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(282, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 16)
        Me.Label8.TabIndex = 428
        Me.Label8.Text = "to"
        '
        'stdPressure_units
        '
        Me.stdPressure_units.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.stdPressure_units.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.stdPressure_units.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stdPressure_units.ForeColor = System.Drawing.Color.Blue
        Me.stdPressure_units.Location = New System.Drawing.Point(493, 5)
        Me.stdPressure_units.MaxLength = 10
        Me.stdPressure_units.Name = "stdPressure_units"
        Me.stdPressure_units.ReadOnly = True
        Me.stdPressure_units.Size = New System.Drawing.Size(110, 22)
        Me.stdPressure_units.TabIndex = 389
        Me.stdPressure_units.Text = "  "
        Me.stdPressure_units.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.stdPressure_units.WordWrap = False
        '
        'range_type
        '
        Me.range_type.AutoSize = True
        Me.range_type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.range_type.ForeColor = System.Drawing.Color.Black
        Me.range_type.Location = New System.Drawing.Point(11, 5)
        Me.range_type.Name = "range_type"
        Me.range_type.Size = New System.Drawing.Size(132, 16)
        Me.range_type.TabIndex = 388
        Me.range_type.Text = "Pressure  Range :"
        '
        'max_unit_pressure
        '
        Me.max_unit_pressure.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.max_unit_pressure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.max_unit_pressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.max_unit_pressure.ForeColor = System.Drawing.Color.Blue
        Me.max_unit_pressure.Location = New System.Drawing.Point(310, 5)
        Me.max_unit_pressure.MaxLength = 10
        Me.max_unit_pressure.Name = "max_unit_pressure"
        Me.max_unit_pressure.ReadOnly = True
        Me.max_unit_pressure.Size = New System.Drawing.Size(165, 22)
        Me.max_unit_pressure.TabIndex = 382
        Me.max_unit_pressure.Text = "  "
        Me.max_unit_pressure.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.max_unit_pressure.WordWrap = False
        '
        'min_unit_pressure
        '
        Me.min_unit_pressure.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.min_unit_pressure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.min_unit_pressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.min_unit_pressure.ForeColor = System.Drawing.Color.Blue
        Me.min_unit_pressure.Location = New System.Drawing.Point(143, 5)
        Me.min_unit_pressure.MaxLength = 10
        Me.min_unit_pressure.Name = "min_unit_pressure"
        Me.min_unit_pressure.ReadOnly = True
    End Sub

End Class
