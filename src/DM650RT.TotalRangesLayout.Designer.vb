Partial Class DM650RT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'TotalUnits
        '
        Me.TotalUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalUnits.ForeColor = System.Drawing.Color.Blue
        Me.TotalUnits.Location = New System.Drawing.Point(171, 401)
        Me.TotalUnits.MaxLength = 6
        Me.TotalUnits.Name = "TotalUnits"
        Me.TotalUnits.Size = New System.Drawing.Size(103, 22)
        Me.TotalUnits.TabIndex = 411
        Me.TotalUnits.Text = "  "
        Me.TotalUnits.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TotalUnits.WordWrap = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(29, 403)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 16)
        Me.Label15.TabIndex = 412
        Me.Label15.Text = "Total Units"
        '
        'TotalReset_A_count_down
        '
        Me.TotalReset_A_count_down.DecimalPlaces = 3
        Me.TotalReset_A_count_down.Location = New System.Drawing.Point(171, 313)
        Me.TotalReset_A_count_down.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.TotalReset_A_count_down.Minimum = New Decimal(New Integer() {1410065408, 2, 0, -2147483648})
        Me.TotalReset_A_count_down.Name = "TotalReset_A_count_down"
        Me.TotalReset_A_count_down.Size = New System.Drawing.Size(237, 22)
        Me.TotalReset_A_count_down.TabIndex = 409
        Me.TotalReset_A_count_down.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TotalReset_A_count_down.Value = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(31, 313)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(146, 21)
        Me.Label3.TabIndex = 408
        Me.Label3.Text = "Reset Down @"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(31, 268)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(137, 21)
        Me.Label56.TabIndex = 407
        Me.Label56.Text = "Reset  Up  @"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(31, 360)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(97, 20)
        Me.Label49.TabIndex = 406
        Me.Label49.Text = "Reset To"
        '
        'TotalReset_A
        '
        Me.TotalReset_A.DecimalPlaces = 3
        Me.TotalReset_A.Location = New System.Drawing.Point(171, 266)
        Me.TotalReset_A.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.TotalReset_A.Minimum = New Decimal(New Integer() {1410065408, 2, 0, -2147483648})
        Me.TotalReset_A.Name = "TotalReset_A"
        Me.TotalReset_A.Size = New System.Drawing.Size(237, 22)
        Me.TotalReset_A.TabIndex = 405
        Me.TotalReset_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TotalReset_A.Value = New Decimal(New Integer() {10000000, 0, 0, 0})
        '
        'totalstart_A
        '
        Me.totalstart_A.DecimalPlaces = 3
        Me.totalstart_A.Location = New System.Drawing.Point(171, 360)
        Me.totalstart_A.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.totalstart_A.Minimum = New Decimal(New Integer() {1410065408, 2, 0, -2147483648})
        Me.totalstart_A.Name = "totalstart_A"
        Me.totalstart_A.Size = New System.Drawing.Size(237, 22)
        Me.totalstart_A.TabIndex = 404
        Me.totalstart_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(30, 222)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(67, 20)
        Me.Label36.TabIndex = 401
        Me.Label36.Text = "Factor"
        '
        'TimeBase_A
        '
        Me.TimeBase_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TimeBase_A.FormattingEnabled = True
        Me.TimeBase_A.Items.AddRange(New Object() {"Second", "Minute", "Hour"})
        Me.TimeBase_A.Location = New System.Drawing.Point(171, 178)
        Me.TimeBase_A.Name = "TimeBase_A"
        Me.TimeBase_A.Size = New System.Drawing.Size(130, 24)
        Me.TimeBase_A.TabIndex = 400
        '
        'Divisor_A
        '
        Me.Divisor_A.DecimalPlaces = 2
        Me.Divisor_A.Location = New System.Drawing.Point(376, 220)
        Me.Divisor_A.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Divisor_A.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Divisor_A.Name = "Divisor_A"
        Me.Divisor_A.Size = New System.Drawing.Size(101, 22)
        Me.Divisor_A.TabIndex = 396
        Me.Divisor_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Divisor_A.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Factor_A
        '
        Me.Factor_A.DecimalPlaces = 2
        Me.Factor_A.Location = New System.Drawing.Point(171, 219)
        Me.Factor_A.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.Factor_A.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Factor_A.Name = "Factor_A"
        Me.Factor_A.Size = New System.Drawing.Size(99, 22)
        Me.Factor_A.TabIndex = 399
        Me.Factor_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Factor_A.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(29, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 20)
        Me.Label6.TabIndex = 397
        Me.Label6.Text = "Time Base"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(309, 222)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 20)
        Me.Label9.TabIndex = 398
        Me.Label9.Text = "Divisor"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.CboAdvancedDisplayAction)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.LabelDisplayMenu)
        Me.TabPage2.Controls.Add(Me.ResetRangesButton)
        Me.TabPage2.Controls.Add(Me.Panel14)
        Me.TabPage2.Controls.Add(Me.LabelMsgBHeader)
        Me.TabPage2.Controls.Add(Me.LabelMsgAHeader)
        Me.TabPage2.Controls.Add(Me.LabelAlertHeader)
        Me.TabPage2.Controls.Add(Me.LabelRangeHeader)
        Me.TabPage2.Controls.Add(Me.Panel15)
        Me.TabPage2.Controls.Add(Me.TextBox6)
        Me.TabPage2.Controls.Add(Me.TextBox3)
        Me.TabPage2.Controls.Add(Me.LabelNumber0)
        Me.TabPage2.Controls.Add(Me.LabelMessageHeader)
        Me.TabPage2.Controls.Add(Me.LabelNumberHeader)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.TextBoxSensorError)
        Me.TabPage2.Controls.Add(Me.LabelNumber10)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.LabelNumber11)
        Me.TabPage2.Controls.Add(Me.LabelNumber8)
        Me.TabPage2.Controls.Add(Me.ComboBoxrelaymessage_off_A)
        Me.TabPage2.Controls.Add(Me.ComboBoxrelaymessage_on_A)
        Me.TabPage2.Controls.Add(Me.Label76)
        Me.TabPage2.Controls.Add(Me.Label75)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage6)
        Me.TabPage2.Controls.Add(Me.LabelNumber7)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage5)
        Me.TabPage2.Controls.Add(Me.LabelNumber6)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage4)
        Me.TabPage2.Controls.Add(Me.LabelNumber5)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage3)
        Me.TabPage2.Controls.Add(Me.LabelNumber4)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage2)
        Me.TabPage2.Controls.Add(Me.LabelNumber3)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage1)
        Me.TabPage2.Controls.Add(Me.LabelNumber1)
        Me.TabPage2.Controls.Add(Me.LabelNumber2)
        Me.TabPage2.Controls.Add(Me.TextBoxmessage0)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(854, 458)
        Me.TabPage2.TabIndex = 7
        Me.TabPage2.Text = "Advanced Display Options"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label28.Location = New System.Drawing.Point(495, 327)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(22, 20)
        Me.Label28.TabIndex = 507
        Me.Label28.Text = "12"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(523, 327)
        Me.TextBox1.MaxLength = 32
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(232, 22)
        Me.TextBox1.TabIndex = 506
        Me.TextBox1.Text = "Relay Message"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(223, 20)
        Me.Label1.TabIndex = 505
        Me.Label1.Text = "Select Advanced Display Action"
        '
        'CboAdvancedDisplayAction
        '
        Me.CboAdvancedDisplayAction.AutoCompleteCustomSource.AddRange(New String() {"0000000000", "000000000.0", "00000000.00", "0000000.000"})
        Me.CboAdvancedDisplayAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboAdvancedDisplayAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboAdvancedDisplayAction.FormattingEnabled = True
        Me.CboAdvancedDisplayAction.Items.AddRange(New Object() {"Off", "Rate", "Total"})
        Me.CboAdvancedDisplayAction.Location = New System.Drawing.Point(254, 7)
        Me.CboAdvancedDisplayAction.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CboAdvancedDisplayAction.Name = "CboAdvancedDisplayAction"
        Me.CboAdvancedDisplayAction.Size = New System.Drawing.Size(130, 26)
        Me.CboAdvancedDisplayAction.TabIndex = 504
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label27.Location = New System.Drawing.Point(487, 242)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 20)
        Me.Label27.TabIndex = 503
        Me.Label27.Text = "9"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDisplayMenu
        '
        Me.LabelDisplayMenu.Enabled = False
        Me.LabelDisplayMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDisplayMenu.Location = New System.Drawing.Point(3, 45)
        Me.LabelDisplayMenu.Name = "LabelDisplayMenu"
        Me.LabelDisplayMenu.Size = New System.Drawing.Size(458, 20)
        Me.LabelDisplayMenu.TabIndex = 501
        Me.LabelDisplayMenu.Text = "Display Menu (MsgA MsgB Displayed Alternatively)"
        '
        'ResetRangesButton
        '
        Me.ResetRangesButton.Location = New System.Drawing.Point(522, 387)
        Me.ResetRangesButton.Name = "ResetRangesButton"
        Me.ResetRangesButton.Size = New System.Drawing.Size(62, 23)
        Me.ResetRangesButton.TabIndex = 500
        Me.ResetRangesButton.Text = "Reset"
        Me.ResetRangesButton.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Transparent
        Me.Panel14.Controls.Add(Me.RangedTablePanel)
        Me.Panel14.Location = New System.Drawing.Point(8, 89)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(453, 313)
        Me.Panel14.TabIndex = 499
        '
        'RangedTablePanel
        '
        Me.RangedTablePanel.BackColor = System.Drawing.Color.Transparent
        Me.RangedTablePanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.RangedTablePanel.ColumnCount = 6
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.31858!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.637168!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.31858!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 7.743363!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 13.93805!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.38053!))
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA0, 4, 0)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange5, 2, 5)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange4, 2, 4)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange3, 2, 3)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange2, 2, 2)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange1, 2, 1)
        Me.RangedTablePanel.Controls.Add(Me.LabelCopyRange0, 2, 0)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange7, 0, 7)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange6, 0, 6)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange5, 0, 5)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange4, 0, 4)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange3, 0, 3)
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange2, 0, 2)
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
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange1, 0, 1)
        Me.RangedTablePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RangedTablePanel.Location = New System.Drawing.Point(0, 0)
        Me.RangedTablePanel.Name = "RangedTablePanel"
        Me.RangedTablePanel.RowCount = 8
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.82051!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.17949!))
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
        Me.ComboBoxMsgA0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA0.Location = New System.Drawing.Point(330, 8)
        Me.ComboBoxMsgA0.Name = "ComboBoxMsgA0"
        Me.ComboBoxMsgA0.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgA0.TabIndex = 299
        '
        'LabelCopyRange5
        '
        Me.LabelCopyRange5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange5.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange5.ForeColor = System.Drawing.Color.Gray
        Me.LabelCopyRange5.Location = New System.Drawing.Point(167, 203)
        Me.LabelCopyRange5.Name = "LabelCopyRange5"
        Me.LabelCopyRange5.Size = New System.Drawing.Size(110, 24)
        Me.LabelCopyRange5.TabIndex = 329
        Me.LabelCopyRange5.Text = "0.000"
        Me.LabelCopyRange5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange4
        '
        Me.LabelCopyRange4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange4.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange4.ForeColor = System.Drawing.Color.Gray
        Me.LabelCopyRange4.Location = New System.Drawing.Point(167, 164)
        Me.LabelCopyRange4.Name = "LabelCopyRange4"
        Me.LabelCopyRange4.Size = New System.Drawing.Size(110, 24)
        Me.LabelCopyRange4.TabIndex = 328
        Me.LabelCopyRange4.Text = "0.000"
        Me.LabelCopyRange4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange3
        '
        Me.LabelCopyRange3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange3.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange3.ForeColor = System.Drawing.Color.Gray
        Me.LabelCopyRange3.Location = New System.Drawing.Point(167, 125)
        Me.LabelCopyRange3.Name = "LabelCopyRange3"
        Me.LabelCopyRange3.Size = New System.Drawing.Size(110, 24)
        Me.LabelCopyRange3.TabIndex = 327
        Me.LabelCopyRange3.Text = "0.000"
        Me.LabelCopyRange3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange2
        '
        Me.LabelCopyRange2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange2.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange2.ForeColor = System.Drawing.Color.Gray
        Me.LabelCopyRange2.Location = New System.Drawing.Point(167, 86)
        Me.LabelCopyRange2.Name = "LabelCopyRange2"
        Me.LabelCopyRange2.Size = New System.Drawing.Size(110, 24)
        Me.LabelCopyRange2.TabIndex = 326
        Me.LabelCopyRange2.Text = "0.000"
        Me.LabelCopyRange2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange1
        '
        Me.LabelCopyRange1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange1.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange1.ForeColor = System.Drawing.Color.Gray
        Me.LabelCopyRange1.Location = New System.Drawing.Point(167, 47)
        Me.LabelCopyRange1.Name = "LabelCopyRange1"
        Me.LabelCopyRange1.Size = New System.Drawing.Size(110, 24)
        Me.LabelCopyRange1.TabIndex = 325
        Me.LabelCopyRange1.Text = "0.000"
        Me.LabelCopyRange1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange0
        '
        Me.LabelCopyRange0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange0.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange0.ForeColor = System.Drawing.Color.Gray
        Me.LabelCopyRange0.Location = New System.Drawing.Point(167, 8)
        Me.LabelCopyRange0.Name = "LabelCopyRange0"
        Me.LabelCopyRange0.Size = New System.Drawing.Size(110, 24)
        Me.LabelCopyRange0.TabIndex = 324
        Me.LabelCopyRange0.Text = "0.000"
        Me.LabelCopyRange0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDownRange7
        '
        Me.NumericUpDownRange7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange7.DecimalPlaces = 1
        Me.NumericUpDownRange7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange7.Location = New System.Drawing.Point(9, 281)
        Me.NumericUpDownRange7.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.NumericUpDownRange7.Minimum = New Decimal(New Integer() {1410065408, 2, 0, -2147483648})
        Me.NumericUpDownRange7.Name = "NumericUpDownRange7"
        Me.NumericUpDownRange7.Size = New System.Drawing.Size(110, 22)
        Me.NumericUpDownRange7.TabIndex = 320
        Me.NumericUpDownRange7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange7.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'NumericUpDownRange6
        '
        Me.NumericUpDownRange6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange6.DecimalPlaces = 1
        Me.NumericUpDownRange6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange6.Location = New System.Drawing.Point(9, 242)
        Me.NumericUpDownRange6.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.NumericUpDownRange6.Minimum = New Decimal(New Integer() {1410065408, 2, 0, -2147483648})
        Me.NumericUpDownRange6.Name = "NumericUpDownRange6"
        Me.NumericUpDownRange6.Size = New System.Drawing.Size(110, 22)
        Me.NumericUpDownRange6.TabIndex = 318
        Me.NumericUpDownRange6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange6.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'NumericUpDownRange5
        '
        Me.NumericUpDownRange5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange5.DecimalPlaces = 1
        Me.NumericUpDownRange5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange5.Location = New System.Drawing.Point(9, 204)
        Me.NumericUpDownRange5.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.NumericUpDownRange5.Minimum = New Decimal(New Integer() {1410065408, 2, 0, -2147483648})
        Me.NumericUpDownRange5.Name = "NumericUpDownRange5"
        Me.NumericUpDownRange5.Size = New System.Drawing.Size(110, 22)
        Me.NumericUpDownRange5.TabIndex = 316
        Me.NumericUpDownRange5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange5.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'NumericUpDownRange4
        '
        Me.NumericUpDownRange4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange4.DecimalPlaces = 1
        Me.NumericUpDownRange4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange4.Location = New System.Drawing.Point(9, 165)
        Me.NumericUpDownRange4.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.NumericUpDownRange4.Minimum = New Decimal(New Integer() {1410065408, 2, 0, -2147483648})
        Me.NumericUpDownRange4.Name = "NumericUpDownRange4"
        Me.NumericUpDownRange4.Size = New System.Drawing.Size(110, 22)
        Me.NumericUpDownRange4.TabIndex = 314
        Me.NumericUpDownRange4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange4.Value = New Decimal(New Integer() {70, 0, 0, 65536})
        '
        'NumericUpDownRange3
        '
        Me.NumericUpDownRange3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange3.DecimalPlaces = 1
        Me.NumericUpDownRange3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange3.Location = New System.Drawing.Point(9, 126)
        Me.NumericUpDownRange3.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.NumericUpDownRange3.Minimum = New Decimal(New Integer() {1410065408, 2, 0, -2147483648})
        Me.NumericUpDownRange3.Name = "NumericUpDownRange3"
        Me.NumericUpDownRange3.Size = New System.Drawing.Size(110, 22)
        Me.NumericUpDownRange3.TabIndex = 312
        Me.NumericUpDownRange3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange3.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'NumericUpDownRange2
        '
        Me.NumericUpDownRange2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange2.DecimalPlaces = 1
        Me.NumericUpDownRange2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange2.Location = New System.Drawing.Point(9, 87)
        Me.NumericUpDownRange2.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.NumericUpDownRange2.Minimum = New Decimal(New Integer() {1410065408, 2, 0, -2147483648})
        Me.NumericUpDownRange2.Name = "NumericUpDownRange2"
        Me.NumericUpDownRange2.Size = New System.Drawing.Size(110, 22)
        Me.NumericUpDownRange2.TabIndex = 310
        Me.NumericUpDownRange2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange2.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'lblRange7
        '
        Me.lblRange7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRange7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange7.Location = New System.Drawing.Point(133, 281)
        Me.lblRange7.Name = "lblRange7"
        Me.lblRange7.Size = New System.Drawing.Size(21, 22)
        Me.lblRange7.TabIndex = 294
        Me.lblRange7.Text = ">"
        Me.lblRange7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange5
        '
        Me.lblRange5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRange5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange5.Location = New System.Drawing.Point(133, 204)
        Me.lblRange5.Name = "lblRange5"
        Me.lblRange5.Size = New System.Drawing.Size(21, 22)
        Me.lblRange5.TabIndex = 294
        Me.lblRange5.Text = "to"
        Me.lblRange5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange4
        '
        Me.lblRange4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRange4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange4.Location = New System.Drawing.Point(133, 165)
        Me.lblRange4.Name = "lblRange4"
        Me.lblRange4.Size = New System.Drawing.Size(21, 22)
        Me.lblRange4.TabIndex = 295
        Me.lblRange4.Text = "to"
        Me.lblRange4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange3
        '
        Me.lblRange3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRange3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange3.Location = New System.Drawing.Point(133, 126)
        Me.lblRange3.Name = "lblRange3"
        Me.lblRange3.Size = New System.Drawing.Size(21, 22)
        Me.lblRange3.TabIndex = 295
        Me.lblRange3.Text = "to"
        Me.lblRange3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange2
        '
        Me.lblRange2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRange2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange2.Location = New System.Drawing.Point(133, 87)
        Me.lblRange2.Name = "lblRange2"
        Me.lblRange2.Size = New System.Drawing.Size(21, 22)
        Me.lblRange2.TabIndex = 296
        Me.lblRange2.Text = "to"
        Me.lblRange2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange0
        '
        Me.lblRange0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRange0.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange0.Location = New System.Drawing.Point(133, 9)
        Me.lblRange0.Name = "lblRange0"
        Me.lblRange0.Size = New System.Drawing.Size(21, 22)
        Me.lblRange0.TabIndex = 293
        Me.lblRange0.Text = "<"
        Me.lblRange0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxMsgB7
        '
        Me.ComboBoxMsgB7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB7.FormattingEnabled = True
        Me.ComboBoxMsgB7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB7.Location = New System.Drawing.Point(395, 280)
        Me.ComboBoxMsgB7.Name = "ComboBoxMsgB7"
        Me.ComboBoxMsgB7.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgB7.TabIndex = 300
        '
        'lblRange1
        '
        Me.lblRange1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRange1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange1.Location = New System.Drawing.Point(133, 48)
        Me.lblRange1.Name = "lblRange1"
        Me.lblRange1.Size = New System.Drawing.Size(21, 22)
        Me.lblRange1.TabIndex = 294
        Me.lblRange1.Text = "to"
        Me.lblRange1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxMsgA7
        '
        Me.ComboBoxMsgA7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA7.FormattingEnabled = True
        Me.ComboBoxMsgA7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA7.Location = New System.Drawing.Point(330, 280)
        Me.ComboBoxMsgA7.Name = "ComboBoxMsgA7"
        Me.ComboBoxMsgA7.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgA7.TabIndex = 300
        '
        'ComboBoxMsgB6
        '
        Me.ComboBoxMsgB6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB6.FormattingEnabled = True
        Me.ComboBoxMsgB6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB6.Location = New System.Drawing.Point(395, 241)
        Me.ComboBoxMsgB6.Name = "ComboBoxMsgB6"
        Me.ComboBoxMsgB6.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgB6.TabIndex = 301
        '
        'ComboBoxMsgA6
        '
        Me.ComboBoxMsgA6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA6.FormattingEnabled = True
        Me.ComboBoxMsgA6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA6.Location = New System.Drawing.Point(330, 241)
        Me.ComboBoxMsgA6.Name = "ComboBoxMsgA6"
        Me.ComboBoxMsgA6.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgA6.TabIndex = 302
        '
        'ComboBoxMsgB5
        '
        Me.ComboBoxMsgB5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB5.FormattingEnabled = True
        Me.ComboBoxMsgB5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB5.Location = New System.Drawing.Point(395, 203)
        Me.ComboBoxMsgB5.Name = "ComboBoxMsgB5"
        Me.ComboBoxMsgB5.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgB5.TabIndex = 303
        '
        'ComboBoxMsgA5
        '
        Me.ComboBoxMsgA5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA5.FormattingEnabled = True
        Me.ComboBoxMsgA5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA5.Location = New System.Drawing.Point(330, 203)
        Me.ComboBoxMsgA5.Name = "ComboBoxMsgA5"
        Me.ComboBoxMsgA5.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgA5.TabIndex = 300
        '
        'ComboBoxMsgB4
        '
        Me.ComboBoxMsgB4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB4.FormattingEnabled = True
        Me.ComboBoxMsgB4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB4.Location = New System.Drawing.Point(395, 164)
        Me.ComboBoxMsgB4.Name = "ComboBoxMsgB4"
        Me.ComboBoxMsgB4.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgB4.TabIndex = 301
        '
        'ComboBoxMsgA4
        '
        Me.ComboBoxMsgA4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA4.FormattingEnabled = True
        Me.ComboBoxMsgA4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA4.Location = New System.Drawing.Point(330, 164)
        Me.ComboBoxMsgA4.Name = "ComboBoxMsgA4"
        Me.ComboBoxMsgA4.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgA4.TabIndex = 302
        '
        'ComboBoxMsgB3
        '
        Me.ComboBoxMsgB3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB3.FormattingEnabled = True
        Me.ComboBoxMsgB3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB3.Location = New System.Drawing.Point(395, 125)
        Me.ComboBoxMsgB3.Name = "ComboBoxMsgB3"
        Me.ComboBoxMsgB3.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgB3.TabIndex = 303
        '
        'ComboBoxMsgA3
        '
        Me.ComboBoxMsgA3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA3.FormattingEnabled = True
        Me.ComboBoxMsgA3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA3.Location = New System.Drawing.Point(330, 125)
        Me.ComboBoxMsgA3.Name = "ComboBoxMsgA3"
        Me.ComboBoxMsgA3.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgA3.TabIndex = 304
        '
        'ComboBoxMsgB2
        '
        Me.ComboBoxMsgB2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB2.FormattingEnabled = True
        Me.ComboBoxMsgB2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB2.Location = New System.Drawing.Point(395, 86)
        Me.ComboBoxMsgB2.Name = "ComboBoxMsgB2"
        Me.ComboBoxMsgB2.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgB2.TabIndex = 300
        '
        'ComboBoxMsgA2
        '
        Me.ComboBoxMsgA2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA2.FormattingEnabled = True
        Me.ComboBoxMsgA2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA2.Location = New System.Drawing.Point(330, 86)
        Me.ComboBoxMsgA2.Name = "ComboBoxMsgA2"
        Me.ComboBoxMsgA2.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgA2.TabIndex = 301
        '
        'ComboBoxMsgA1
        '
        Me.ComboBoxMsgA1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA1.FormattingEnabled = True
        Me.ComboBoxMsgA1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA1.Location = New System.Drawing.Point(330, 47)
        Me.ComboBoxMsgA1.Name = "ComboBoxMsgA1"
        Me.ComboBoxMsgA1.Size = New System.Drawing.Size(46, 24)
        Me.ComboBoxMsgA1.TabIndex = 302
        '
        'CheckBoxAlert7
        '
        Me.CheckBoxAlert7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert7.AutoSize = True
        Me.CheckBoxAlert7.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert7.Location = New System.Drawing.Point(296, 285)
        Me.CheckBoxAlert7.Name = "CheckBoxAlert7"
        Me.CheckBoxAlert7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert7.TabIndex = 298
        Me.CheckBoxAlert7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert7.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert6
        '
        Me.CheckBoxAlert6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert6.AutoSize = True
        Me.CheckBoxAlert6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert6.Location = New System.Drawing.Point(296, 246)
        Me.CheckBoxAlert6.Name = "CheckBoxAlert6"
        Me.CheckBoxAlert6.Size = New System.Drawing.Size(15, 14)
    End Sub
End Class
