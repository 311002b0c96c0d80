Partial Class DM650PM
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'PanelCorrect
        '
        Me.PanelCorrect.Name = "PanelCorrect"
        Me.PanelCorrect.Size = New System.Drawing.Size(918, 265)
        Me.PanelCorrect.TabIndex = 427
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label5.Location = New System.Drawing.Point(397, 207)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(224, 21)
        Me.Label5.TabIndex = 449
        Me.Label5.Text = "Export/ Import User Cal to File"
        '
        'Import_Correction
        '
        Me.Import_Correction.Location = New System.Drawing.Point(783, 205)
        Me.Import_Correction.Name = "Import_Correction"
        Me.Import_Correction.Size = New System.Drawing.Size(95, 24)
        Me.Import_Correction.TabIndex = 448
        Me.Import_Correction.Text = "Import"
        Me.Import_Correction.UseVisualStyleBackColor = True
        '
        'Export_Correction
        '
        Me.Export_Correction.Location = New System.Drawing.Point(682, 206)
        Me.Export_Correction.Name = "Export_Correction"
        Me.Export_Correction.Size = New System.Drawing.Size(95, 24)
        Me.Export_Correction.TabIndex = 447
        Me.Export_Correction.Text = "Export"
        Me.Export_Correction.UseVisualStyleBackColor = True
        '
        'ActiveSamplePanel
        '
        Me.ActiveSamplePanel.Controls.Add(Me.RawPressure)
        Me.ActiveSamplePanel.Controls.Add(Me.Label105)
        Me.ActiveSamplePanel.Location = New System.Drawing.Point(13, 121)
        Me.ActiveSamplePanel.Name = "ActiveSamplePanel"
        Me.ActiveSamplePanel.Size = New System.Drawing.Size(310, 39)
        Me.ActiveSamplePanel.TabIndex = 432
        '
        'RawPressure
        '
        Me.RawPressure.BackColor = System.Drawing.Color.White
        Me.RawPressure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RawPressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RawPressure.ForeColor = System.Drawing.Color.Blue
        Me.RawPressure.Location = New System.Drawing.Point(143, 4)
        Me.RawPressure.Name = "RawPressure"
        Me.RawPressure.Size = New System.Drawing.Size(114, 26)
        Me.RawPressure.TabIndex = 283
        Me.RawPressure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label105
        '
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label105.Location = New System.Drawing.Point(7, 7)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(83, 21)
        Me.Label105.TabIndex = 260
        Me.Label105.Text = "Sample"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.ConverterBarPressure)
        Me.Panel13.Controls.Add(Me.Label84)
        Me.Panel13.Controls.Add(Me.Label81)
        Me.Panel13.Controls.Add(Me.Label60)
        Me.Panel13.Controls.Add(Me.ConvertPsiPressure)
        Me.Panel13.Location = New System.Drawing.Point(13, 200)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(366, 54)
        Me.Panel13.TabIndex = 431
        '
        'ConverterBarPressure
        '
        Me.ConverterBarPressure.BackColor = System.Drawing.Color.White
        Me.ConverterBarPressure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ConverterBarPressure.DecimalPlaces = 3
        Me.ConverterBarPressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConverterBarPressure.ForeColor = System.Drawing.Color.Green
        Me.ConverterBarPressure.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ConverterBarPressure.Location = New System.Drawing.Point(9, 25)
        Me.ConverterBarPressure.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.ConverterBarPressure.Minimum = New Decimal(New Integer() {2, 0, 0, -2147483648})
        Me.ConverterBarPressure.Name = "ConverterBarPressure"
        Me.ConverterBarPressure.Size = New System.Drawing.Size(97, 24)
        Me.ConverterBarPressure.TabIndex = 265
        Me.ConverterBarPressure.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.Location = New System.Drawing.Point(115, 28)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(31, 16)
        Me.Label84.TabIndex = 332
        Me.Label84.Text = "bar"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.Location = New System.Drawing.Point(274, 29)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(44, 16)
        Me.Label81.TabIndex = 333
        Me.Label81.Text = "P.S.I."
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.Label60.Location = New System.Drawing.Point(6, 6)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(145, 21)
        Me.Label60.TabIndex = 285
        Me.Label60.Text = "bar to PSI Converter"
        '
        'ConvertPsiPressure
        '
        Me.ConvertPsiPressure.BackColor = System.Drawing.Color.White
        Me.ConvertPsiPressure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ConvertPsiPressure.DecimalPlaces = 2
        Me.ConvertPsiPressure.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConvertPsiPressure.ForeColor = System.Drawing.Color.Green
        Me.ConvertPsiPressure.Location = New System.Drawing.Point(152, 24)
        Me.ConvertPsiPressure.Maximum = New Decimal(New Integer() {145038, 0, 0, 65536})
        Me.ConvertPsiPressure.Minimum = New Decimal(New Integer() {290076, 0, 0, -2147221504})
        Me.ConvertPsiPressure.Name = "ConvertPsiPressure"
        Me.ConvertPsiPressure.Size = New System.Drawing.Size(111, 24)
        Me.ConvertPsiPressure.TabIndex = 331
        Me.ConvertPsiPressure.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(20, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(236, 21)
        Me.Label14.TabIndex = 284
        Me.Label14.Text = "(2 to 5) Point User Calibration"
        '
        'CalSample
        '
        Me.CalSample.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CalSample.Location = New System.Drawing.Point(25, 78)
        Me.CalSample.Name = "CalSample"
        Me.CalSample.Size = New System.Drawing.Size(117, 30)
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
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.Grid.GridColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Grid.Location = New System.Drawing.Point(329, 9)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Grid.RowHeadersVisible = False
        Me.Grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.Grid.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.Grid.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Grid.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.RowTemplate.DefaultCellStyle.NullValue = Nothing
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Grid.Size = New System.Drawing.Size(582, 181)
        Me.Grid.TabIndex = 280
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(20, 41)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(50, 18)
        Me.Label36.TabIndex = 278
        Me.Label36.Text = "Points"
        '
        'NumberCalPoint
        '
        Me.NumberCalPoint.Location = New System.Drawing.Point(76, 39)
        Me.NumberCalPoint.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumberCalPoint.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumberCalPoint.Name = "NumberCalPoint"
        Me.NumberCalPoint.Size = New System.Drawing.Size(59, 22)
        Me.NumberCalPoint.TabIndex = 277
        Me.NumberCalPoint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumberCalPoint.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'PanelSignalSet
        '
        Me.PanelSignalSet.BackColor = System.Drawing.Color.Transparent
        Me.PanelSignalSet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSignalSet.Controls.Add(Me.Label42)
        Me.PanelSignalSet.Controls.Add(Me.lblPressureRangeBarHi)
        Me.PanelSignalSet.Controls.Add(Me.UserCorrection)
        Me.PanelSignalSet.Controls.Add(Me.Label83)
        Me.PanelSignalSet.Controls.Add(Me.lblPressureRangeBarlo)
        Me.PanelSignalSet.Controls.Add(Me.LblGaugeAbsolute)
        Me.PanelSignalSet.Location = New System.Drawing.Point(11, 14)
        Me.PanelSignalSet.Name = "PanelSignalSet"
        Me.PanelSignalSet.Size = New System.Drawing.Size(918, 73)
        Me.PanelSignalSet.TabIndex = 426
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(403, 6)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(19, 16)
        Me.Label42.TabIndex = 441
        Me.Label42.Text = "to"
        '
        'lblPressureRangeBarHi
        '
        Me.lblPressureRangeBarHi.BackColor = System.Drawing.Color.White
        Me.lblPressureRangeBarHi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPressureRangeBarHi.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPressureRangeBarHi.ForeColor = System.Drawing.Color.Black
        Me.lblPressureRangeBarHi.Location = New System.Drawing.Point(443, 1)
        Me.lblPressureRangeBarHi.Name = "lblPressureRangeBarHi"
        Me.lblPressureRangeBarHi.Size = New System.Drawing.Size(100, 25)
        Me.lblPressureRangeBarHi.TabIndex = 440
        Me.lblPressureRangeBarHi.Text = "1.000"
        Me.lblPressureRangeBarHi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UserCorrection
        '
        Me.UserCorrection.AutoSize = True
        Me.UserCorrection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserCorrection.ForeColor = System.Drawing.Color.Black
        Me.UserCorrection.Location = New System.Drawing.Point(27, 38)
        Me.UserCorrection.Name = "UserCorrection"
        Me.UserCorrection.Size = New System.Drawing.Size(161, 20)
        Me.UserCorrection.TabIndex = 439
        Me.UserCorrection.Text = "Apply User Calibration"
        Me.UserCorrection.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(549, 6)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(31, 16)
        Me.Label83.TabIndex = 408
        Me.Label83.Text = "bar"
        '
        'lblPressureRangeBarlo
        '
        Me.lblPressureRangeBarlo.BackColor = System.Drawing.Color.White
        Me.lblPressureRangeBarlo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPressureRangeBarlo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPressureRangeBarlo.ForeColor = System.Drawing.Color.Black
        Me.lblPressureRangeBarlo.Location = New System.Drawing.Point(268, 1)
        Me.lblPressureRangeBarlo.Name = "lblPressureRangeBarlo"
        Me.lblPressureRangeBarlo.Size = New System.Drawing.Size(110, 25)
        Me.lblPressureRangeBarlo.TabIndex = 406
        Me.lblPressureRangeBarlo.Text = "0.000"
        Me.lblPressureRangeBarlo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblGaugeAbsolute
        '
        Me.LblGaugeAbsolute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGaugeAbsolute.ForeColor = System.Drawing.Color.Black
        Me.LblGaugeAbsolute.Location = New System.Drawing.Point(22, 6)
        Me.LblGaugeAbsolute.Name = "LblGaugeAbsolute"
        Me.LblGaugeAbsolute.Size = New System.Drawing.Size(398, 16)
        Me.LblGaugeAbsolute.TabIndex = 405
        Me.LblGaugeAbsolute.Text = "GAUGE PRESSURE  RANGE"
        Me.LblGaugeAbsolute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Sensor
        '
        Me.Sensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Sensor.Controls.Add(Me.Panel9)
        Me.Sensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sensor.Location = New System.Drawing.Point(4, 25)
        Me.Sensor.Name = "Sensor"
        Me.Sensor.Padding = New System.Windows.Forms.Padding(3)
        Me.Sensor.Size = New System.Drawing.Size(943, 455)
        Me.Sensor.TabIndex = 0
        Me.Sensor.Text = "Process Scaling"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.Controls.Add(Me.ProcessPanel)
        Me.Panel9.Controls.Add(Me.DataGridProfile)
        Me.Panel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(3, 6)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(929, 449)
        Me.Panel9.TabIndex = 326
        '
        'ProcessPanel
        '
        Me.ProcessPanel.Controls.Add(Me.Panel_area)
        Me.ProcessPanel.Controls.Add(Me.LabelWorkingRangeForDisplay)
        Me.ProcessPanel.Controls.Add(Me.PanelNullDigits)
        Me.ProcessPanel.Controls.Add(Me.DisplayRange)
        Me.ProcessPanel.Controls.Add(Me.panelUserSetScale)
        Me.ProcessPanel.Controls.Add(Me.Label25)
        Me.ProcessPanel.Controls.Add(Me.cboSelectUnits)
        Me.ProcessPanel.Controls.Add(Me.cboDecimalPlaces)
        Me.ProcessPanel.Controls.Add(Me.PanelstdDisplayRange)
        Me.ProcessPanel.Location = New System.Drawing.Point(3, 60)
        Me.ProcessPanel.Name = "ProcessPanel"
        Me.ProcessPanel.Size = New System.Drawing.Size(623, 372)
        Me.ProcessPanel.TabIndex = 441
        '
        'Panel_area
        '
        Me.Panel_area.Controls.Add(Me.Label27)
        Me.Panel_area.Controls.Add(Me.Label28)
        Me.Panel_area.Controls.Add(Me.Label38)
        Me.Panel_area.Controls.Add(Me.Label37)
        Me.Panel_area.Controls.Add(Me.sq_in)
        Me.Panel_area.Controls.Add(Me.sq_m)
        Me.Panel_area.Controls.Add(Me.sq_cm)
        Me.Panel_area.Controls.Add(Me.sq_mm)
        Me.Panel_area.Controls.Add(Me.Label35)
        Me.Panel_area.Location = New System.Drawing.Point(8, 39)
        Me.Panel_area.Name = "Panel_area"
        Me.Panel_area.Size = New System.Drawing.Size(611, 62)
        Me.Panel_area.TabIndex = 431
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(224, 42)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(36, 16)
        Me.Label27.TabIndex = 443
        Me.Label27.Text = "sq in"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(571, 9)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(37, 16)
        Me.Label28.TabIndex = 442
        Me.Label28.Text = "sq M"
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
        'LabelWorkingRangeForDisplay
        '
        Me.LabelWorkingRangeForDisplay.AutoSize = True
        Me.LabelWorkingRangeForDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWorkingRangeForDisplay.ForeColor = System.Drawing.Color.Black
        Me.LabelWorkingRangeForDisplay.Location = New System.Drawing.Point(19, 13)
        Me.LabelWorkingRangeForDisplay.Name = "LabelWorkingRangeForDisplay"
        Me.LabelWorkingRangeForDisplay.Size = New System.Drawing.Size(148, 16)
        Me.LabelWorkingRangeForDisplay.TabIndex = 424
        Me.LabelWorkingRangeForDisplay.Text = "Select Display Units"
        '
        'PanelNullDigits
        '
        Me.PanelNullDigits.Controls.Add(Me.ComboBoxNullDigits)
        Me.PanelNullDigits.Controls.Add(Me.Label1)
        Me.PanelNullDigits.Location = New System.Drawing.Point(8, 298)
        Me.PanelNullDigits.Name = "PanelNullDigits"
        Me.PanelNullDigits.Size = New System.Drawing.Size(613, 71)
        Me.PanelNullDigits.TabIndex = 398
        '
        'ComboBoxNullDigits
        '
        Me.ComboBoxNullDigits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxNullDigits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxNullDigits.FormattingEnabled = True
        Me.ComboBoxNullDigits.Items.AddRange(New Object() {"Not Set", "Digit 4 XXX000", "Digit 5 XXXX00", "Digit 6 XXXXX0"})
        Me.ComboBoxNullDigits.Location = New System.Drawing.Point(167, 34)
        Me.ComboBoxNullDigits.Name = "ComboBoxNullDigits"
        Me.ComboBoxNullDigits.Size = New System.Drawing.Size(143, 26)
        Me.ComboBoxNullDigits.TabIndex = 430
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(19, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(583, 16)
        Me.Label1.TabIndex = 395
        Me.Label1.Text = "Digit 4 - 6  Null option used to eliminate digit roll by setting digits to always " & _
    "read ""0"":"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DisplayRange
        '
        Me.DisplayRange.AutoSize = True
        Me.DisplayRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayRange.ForeColor = System.Drawing.Color.Blue
        Me.DisplayRange.Location = New System.Drawing.Point(331, 268)
        Me.DisplayRange.Name = "DisplayRange"
        Me.DisplayRange.Size = New System.Drawing.Size(276, 16)
        Me.DisplayRange.TabIndex = 388
        Me.DisplayRange.Text = "Display Full Range (-999999 to 999999)"
        '
        'panelUserSetScale
        '
        Me.panelUserSetScale.Controls.Add(Me.PanelSegments)
        Me.panelUserSetScale.Controls.Add(Me.Label4)
        Me.panelUserSetScale.Controls.Add(Me.SetX_Y)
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
        Me.panelUserSetScale.Location = New System.Drawing.Point(8, 140)
        Me.panelUserSetScale.Name = "panelUserSetScale"
        Me.panelUserSetScale.Size = New System.Drawing.Size(613, 112)
        Me.panelUserSetScale.TabIndex = 428
        '
        'PanelSegments
        '
        Me.PanelSegments.Controls.Add(Me.Label86)
        Me.PanelSegments.Controls.Add(Me.segments)
        Me.PanelSegments.Location = New System.Drawing.Point(324, 75)
        Me.PanelSegments.Name = "PanelSegments"
        Me.PanelSegments.Size = New System.Drawing.Size(240, 30)
        Me.PanelSegments.TabIndex = 441
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.Location = New System.Drawing.Point(19, 7)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(126, 16)
        Me.Label86.TabIndex = 396
        Me.Label86.Text = "Set Number of Point"
        '
        'segments
        '
        Me.segments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.segments.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.segments.ForeColor = System.Drawing.Color.Black
        Me.segments.Location = New System.Drawing.Point(189, 2)
        Me.segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.segments.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.segments.Name = "segments"
        Me.segments.Size = New System.Drawing.Size(52, 25)
        Me.segments.TabIndex = 315
        Me.segments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.segments.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(16, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(197, 16)
        Me.Label4.TabIndex = 395
        Me.Label4.Text = "Select Optional (x-y) Profile"
        '
        'SetX_Y
        '
        Me.SetX_Y.AutoSize = True
        Me.SetX_Y.ForeColor = System.Drawing.Color.Black
        Me.SetX_Y.Location = New System.Drawing.Point(219, 75)
        Me.SetX_Y.Name = "SetX_Y"
        Me.SetX_Y.Size = New System.Drawing.Size(59, 19)
        Me.SetX_Y.TabIndex = 394
        Me.SetX_Y.Text = "(X - Y)"
        Me.SetX_Y.UseVisualStyleBackColor = True
        '
        'hiScaleBar
        '
        Me.hiScaleBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.hiScaleBar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hiScaleBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hiScaleBar.ForeColor = System.Drawing.Color.Blue
        Me.hiScaleBar.Location = New System.Drawing.Point(186, 30)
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
        Me.loScaleBar.Location = New System.Drawing.Point(186, 3)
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
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.Location = New System.Drawing.Point(526, 1)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(38, 16)
        Me.Label85.TabIndex = 438
        Me.Label85.Text = "Units"
        '
        'PV_units
        '
        Me.PV_units.BackColor = System.Drawing.Color.AliceBlue
        Me.PV_units.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PV_units.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PV_units.ForeColor = System.Drawing.Color.Blue
        Me.PV_units.Location = New System.Drawing.Point(510, 20)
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
        Me.High_display.Location = New System.Drawing.Point(349, 32)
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
        Me.lo_display.Location = New System.Drawing.Point(349, 1)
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
        Me.Label82.Location = New System.Drawing.Point(305, 36)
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
        Me.Label66.Size = New System.Drawing.Size(74, 16)
        Me.Label66.TabIndex = 431
        Me.Label66.Text = "High Scale"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(110, 5)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(70, 16)
        Me.Label63.TabIndex = 430
        Me.Label63.Text = "Low Scale"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(305, 5)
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
        Me.Label10.Size = New System.Drawing.Size(85, 16)
        Me.Label10.TabIndex = 389
        Me.Label10.Text = "User Scale"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(21, 268)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(140, 16)
        Me.Label25.TabIndex = 387
        Me.Label25.Text = " Set Decimal Place"
        '
        'cboSelectUnits
        '
        Me.cboSelectUnits.AutoCompleteCustomSource.AddRange(New String() {"bar", "mbar" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "(millibar)", "hPa                               (hectopascal" & _
                        ")", "PSI " & Global.Microsoft.VisualBasic.ChrW(9) & " " & Global.Microsoft.VisualBasic.ChrW(9) & "(pounds per sq inch" & _
                        ")", "Pa               " & Global.Microsoft.VisualBasic.ChrW(9) & "(pascal" & _
                        ")", "kPa             " & Global.Microsoft.VisualBasic.ChrW(9) & "(kilopascal" & _
                        ")", "MPa          " & Global.Microsoft.VisualBasic.ChrW(9) & " " & Global.Microsoft.VisualBasic.ChrW(9) & "(megapascal" & _
                        ")", "kg/m2   " & Global.Microsoft.VisualBasic.ChrW(9) & "                   (kilograms force per sq M" & _
                        ")", "kg/cm2 " & Global.Microsoft.VisualBasic.ChrW(9) & "                   (kilograms force per sq cm" & _
                        ")", "kg/mm2" & Global.Microsoft.VisualBasic.ChrW(9) & "                   (kilograms force per sq mm" & _
                        ")", "atm" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9) & "(standard atmosphere" & _
                        ")", "User Custom Range"})
        Me.cboSelectUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSelectUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSelectUnits.FormattingEnabled = True
        Me.cboSelectUnits.Items.AddRange(New Object() {"Custom (user set scale)" & Global.Microsoft.VisualBasic.ChrW(9) & Global.Microsoft.VisualBasic.ChrW(9), "bar", "PSI (pounds per sq inch)", "mbar (millibar)", "hPa (hectorpascal)", "Pa (pascal)", "kPa (kilopascal)", "MPa (megapascal)", "kgf/M² (kilograms force per sq M)", "kgf/cm² (kilograms force per sq cm)", "kgf/mm² (kilograms force per sq mm)", "atm (standard atmosphere)", "-", "-", "-", "-", "-", "-", "-", "-", "kN (force)", "N (force)", "kgf (kilogram force)", "tnf (ton force metric)"})
        Me.cboSelectUnits.Location = New System.Drawing.Point(194, 8)
        Me.cboSelectUnits.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboSelectUnits.Name = "cboSelectUnits"
        Me.cboSelectUnits.Size = New System.Drawing.Size(336, 26)
        Me.cboSelectUnits.TabIndex = 427
        '
        'cboDecimalPlaces
        '
        Me.cboDecimalPlaces.AutoCompleteCustomSource.AddRange(New String() {"Temperature (00000.0)", "000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.cboDecimalPlaces.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDecimalPlaces.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDecimalPlaces.FormattingEnabled = True
        Me.cboDecimalPlaces.Items.AddRange(New Object() {"000000", "00000.0", "0000.00", "000.000", "00.0000", "0.00000"})
        Me.cboDecimalPlaces.Location = New System.Drawing.Point(175, 263)
        Me.cboDecimalPlaces.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboDecimalPlaces.Name = "cboDecimalPlaces"
        Me.cboDecimalPlaces.Size = New System.Drawing.Size(143, 26)
        Me.cboDecimalPlaces.TabIndex = 386
        '
        'PanelstdDisplayRange
        '
        Me.PanelstdDisplayRange.Controls.Add(Me.Label8)
        Me.PanelstdDisplayRange.Controls.Add(Me.stdPressure_units)
        Me.PanelstdDisplayRange.Controls.Add(Me.range_type)
        Me.PanelstdDisplayRange.Controls.Add(Me.max_unit_pressure)
        Me.PanelstdDisplayRange.Controls.Add(Me.min_unit_pressure)
        Me.PanelstdDisplayRange.Location = New System.Drawing.Point(8, 104)
        Me.PanelstdDisplayRange.Name = "PanelstdDisplayRange"
        Me.PanelstdDisplayRange.Size = New System.Drawing.Size(615, 30)
        Me.PanelstdDisplayRange.TabIndex = 426
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(279, 5)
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
        Me.stdPressure_units.Location = New System.Drawing.Point(427, 3)
        Me.stdPressure_units.MaxLength = 10
        Me.stdPressure_units.Name = "stdPressure_units"
        Me.stdPressure_units.ReadOnly = True
        Me.stdPressure_units.Size = New System.Drawing.Size(81, 22)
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
        Me.range_type.Size = New System.Drawing.Size(124, 16)
        Me.range_type.TabIndex = 388
        Me.range_type.Text = "Pressure  Range"
        '
        'max_unit_pressure
        '
        Me.max_unit_pressure.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.max_unit_pressure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub
End Class
