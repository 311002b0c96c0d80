Partial Class DM650TM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'LabelNumber4
        '
        Me.LabelNumber4.TabIndex = 472
        Me.LabelNumber4.Text = "4"
        Me.LabelNumber4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage2
        '
        Me.TextBoxmessage2.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage2.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage2.Location = New System.Drawing.Point(555, 154)
        Me.TextBoxmessage2.Margin = New System.Windows.Forms.Padding(20, 3, 3, 3)
        Me.TextBoxmessage2.MaxLength = 32
        Me.TextBoxmessage2.Name = "TextBoxmessage2"
        Me.TextBoxmessage2.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxmessage2.TabIndex = 471
        '
        'LabelNumber3
        '
        Me.LabelNumber3.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber3.Location = New System.Drawing.Point(520, 155)
        Me.LabelNumber3.Name = "LabelNumber3"
        Me.LabelNumber3.Size = New System.Drawing.Size(30, 22)
        Me.LabelNumber3.TabIndex = 470
        Me.LabelNumber3.Text = "3"
        Me.LabelNumber3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage1
        '
        Me.TextBoxmessage1.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage1.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage1.Location = New System.Drawing.Point(555, 128)
        Me.TextBoxmessage1.Margin = New System.Windows.Forms.Padding(20, 3, 3, 3)
        Me.TextBoxmessage1.MaxLength = 32
        Me.TextBoxmessage1.Name = "TextBoxmessage1"
        Me.TextBoxmessage1.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxmessage1.TabIndex = 469
        '
        'LabelNumber1
        '
        Me.LabelNumber1.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber1.Location = New System.Drawing.Point(517, 102)
        Me.LabelNumber1.Name = "LabelNumber1"
        Me.LabelNumber1.Size = New System.Drawing.Size(37, 22)
        Me.LabelNumber1.TabIndex = 465
        Me.LabelNumber1.Text = "1"
        Me.LabelNumber1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber2
        '
        Me.LabelNumber2.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber2.Location = New System.Drawing.Point(516, 128)
        Me.LabelNumber2.Name = "LabelNumber2"
        Me.LabelNumber2.Size = New System.Drawing.Size(39, 22)
        Me.LabelNumber2.TabIndex = 468
        Me.LabelNumber2.Text = "2"
        Me.LabelNumber2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage0
        '
        Me.TextBoxmessage0.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage0.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage0.Location = New System.Drawing.Point(555, 102)
        Me.TextBoxmessage0.Margin = New System.Windows.Forms.Padding(20, 3, 3, 3)
        Me.TextBoxmessage0.MaxLength = 32
        Me.TextBoxmessage0.Name = "TextBoxmessage0"
        Me.TextBoxmessage0.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxmessage0.TabIndex = 466
        '
        'LabelNumberHeader
        '
        Me.LabelNumberHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumberHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumberHeader.Location = New System.Drawing.Point(517, 55)
        Me.LabelNumberHeader.Name = "LabelNumberHeader"
        Me.LabelNumberHeader.Size = New System.Drawing.Size(37, 20)
        Me.LabelNumberHeader.TabIndex = 467
        Me.LabelNumberHeader.Text = "No"
        Me.LabelNumberHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkAdvancedMode
        '
        Me.chkAdvancedMode.AutoSize = True
        Me.chkAdvancedMode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAdvancedMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdvancedMode.Location = New System.Drawing.Point(14, 8)
        Me.chkAdvancedMode.Name = "chkAdvancedMode"
        Me.chkAdvancedMode.Size = New System.Drawing.Size(308, 24)
        Me.chkAdvancedMode.TabIndex = 463
        Me.chkAdvancedMode.Text = "Enable Advanced Messaging Mode"
        Me.chkAdvancedMode.UseVisualStyleBackColor = True
        '
        'LabelDisplayMenu
        '
        Me.LabelDisplayMenu.BackColor = System.Drawing.Color.Transparent
        Me.LabelDisplayMenu.Enabled = False
        Me.LabelDisplayMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDisplayMenu.Location = New System.Drawing.Point(20, 49)
        Me.LabelDisplayMenu.Name = "LabelDisplayMenu"
        Me.LabelDisplayMenu.Size = New System.Drawing.Size(446, 20)
        Me.LabelDisplayMenu.TabIndex = 294
        Me.LabelDisplayMenu.Text = "Display Menu (MsgA MsgB Displayed Alternatively)"
        '
        'ResetRangesButton
        '
        Me.ResetRangesButton.BackColor = System.Drawing.Color.Transparent
        Me.ResetRangesButton.Location = New System.Drawing.Point(408, 417)
        Me.ResetRangesButton.Name = "ResetRangesButton"
        Me.ResetRangesButton.Size = New System.Drawing.Size(62, 24)
        Me.ResetRangesButton.TabIndex = 293
        Me.ResetRangesButton.Text = "Reset"
        Me.ResetRangesButton.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.Controls.Add(Me.RangedTablePanel)
        Me.Panel8.Location = New System.Drawing.Point(23, 96)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(453, 313)
        Me.Panel8.TabIndex = 292
        '
        'RangedTablePanel
        '
        Me.RangedTablePanel.BackColor = System.Drawing.Color.Transparent
        Me.RangedTablePanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.RangedTablePanel.ColumnCount = 6
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.37801!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.175793!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.48099!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.9685!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.55723!))
        Me.RangedTablePanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.43948!))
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
        Me.RangedTablePanel.Controls.Add(Me.NumericUpDownRange1, 0, 1)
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
        Me.RangedTablePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RangedTablePanel.Location = New System.Drawing.Point(0, 0)
        Me.RangedTablePanel.Name = "RangedTablePanel"
        Me.RangedTablePanel.RowCount = 8
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.RangedTablePanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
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
        Me.ComboBoxMsgA0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgA0.Location = New System.Drawing.Point(318, 8)
        Me.ComboBoxMsgA0.Name = "ComboBoxMsgA0"
        Me.ComboBoxMsgA0.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA0.TabIndex = 299
        '
        'LabelCopyRange5
        '
        Me.LabelCopyRange5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange5.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange5.Location = New System.Drawing.Point(132, 203)
        Me.LabelCopyRange5.Name = "LabelCopyRange5"
        Me.LabelCopyRange5.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange5.TabIndex = 329
        Me.LabelCopyRange5.Text = "0.000"
        Me.LabelCopyRange5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange4
        '
        Me.LabelCopyRange4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange4.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange4.Location = New System.Drawing.Point(132, 164)
        Me.LabelCopyRange4.Name = "LabelCopyRange4"
        Me.LabelCopyRange4.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange4.TabIndex = 328
        Me.LabelCopyRange4.Text = "0.000"
        Me.LabelCopyRange4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange3
        '
        Me.LabelCopyRange3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange3.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange3.Location = New System.Drawing.Point(132, 125)
        Me.LabelCopyRange3.Name = "LabelCopyRange3"
        Me.LabelCopyRange3.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange3.TabIndex = 327
        Me.LabelCopyRange3.Text = "0.000"
        Me.LabelCopyRange3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange2
        '
        Me.LabelCopyRange2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange2.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange2.Location = New System.Drawing.Point(132, 86)
        Me.LabelCopyRange2.Name = "LabelCopyRange2"
        Me.LabelCopyRange2.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange2.TabIndex = 326
        Me.LabelCopyRange2.Text = "0.000"
        Me.LabelCopyRange2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange1
        '
        Me.LabelCopyRange1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange1.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange1.Location = New System.Drawing.Point(132, 47)
        Me.LabelCopyRange1.Name = "LabelCopyRange1"
        Me.LabelCopyRange1.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange1.TabIndex = 325
        Me.LabelCopyRange1.Text = "0.000"
        Me.LabelCopyRange1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange0
        '
        Me.LabelCopyRange0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange0.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange0.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange0.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange0.Location = New System.Drawing.Point(132, 8)
        Me.LabelCopyRange0.Name = "LabelCopyRange0"
        Me.LabelCopyRange0.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange0.TabIndex = 324
        Me.LabelCopyRange0.Text = "0.000"
        Me.LabelCopyRange0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDownRange7
        '
        Me.NumericUpDownRange7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange7.DecimalPlaces = 1
        Me.NumericUpDownRange7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange7.Location = New System.Drawing.Point(4, 281)
        Me.NumericUpDownRange7.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange7.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange7.Name = "NumericUpDownRange7"
        Me.NumericUpDownRange7.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange7.TabIndex = 320
        Me.NumericUpDownRange7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDownRange6
        '
        Me.NumericUpDownRange6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange6.DecimalPlaces = 1
        Me.NumericUpDownRange6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange6.Location = New System.Drawing.Point(4, 242)
        Me.NumericUpDownRange6.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange6.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange6.Name = "NumericUpDownRange6"
        Me.NumericUpDownRange6.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange6.TabIndex = 318
        Me.NumericUpDownRange6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange6.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'NumericUpDownRange5
        '
        Me.NumericUpDownRange5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange5.DecimalPlaces = 1
        Me.NumericUpDownRange5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange5.Location = New System.Drawing.Point(4, 203)
        Me.NumericUpDownRange5.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange5.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange5.Name = "NumericUpDownRange5"
        Me.NumericUpDownRange5.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange5.TabIndex = 316
        Me.NumericUpDownRange5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange5.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'NumericUpDownRange4
        '
        Me.NumericUpDownRange4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange4.DecimalPlaces = 1
        Me.NumericUpDownRange4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange4.Location = New System.Drawing.Point(4, 164)
        Me.NumericUpDownRange4.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange4.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange4.Name = "NumericUpDownRange4"
        Me.NumericUpDownRange4.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange4.TabIndex = 314
        Me.NumericUpDownRange4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownRange3
        '
        Me.NumericUpDownRange3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange3.DecimalPlaces = 1
        Me.NumericUpDownRange3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange3.Location = New System.Drawing.Point(4, 125)
        Me.NumericUpDownRange3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange3.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange3.Name = "NumericUpDownRange3"
        Me.NumericUpDownRange3.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange3.TabIndex = 312
        Me.NumericUpDownRange3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange3.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'NumericUpDownRange2
        '
        Me.NumericUpDownRange2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange2.DecimalPlaces = 1
        Me.NumericUpDownRange2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange2.Location = New System.Drawing.Point(4, 86)
        Me.NumericUpDownRange2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange2.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange2.Name = "NumericUpDownRange2"
        Me.NumericUpDownRange2.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange2.TabIndex = 310
        Me.NumericUpDownRange2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange2.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'NumericUpDownRange1
        '
        Me.NumericUpDownRange1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange1.DecimalPlaces = 1
        Me.NumericUpDownRange1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange1.Location = New System.Drawing.Point(4, 47)
        Me.NumericUpDownRange1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDownRange1.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.NumericUpDownRange1.Name = "NumericUpDownRange1"
        Me.NumericUpDownRange1.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange1.TabIndex = 308
        Me.NumericUpDownRange1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lblRange7
        '
        Me.lblRange7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRange7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange7.Location = New System.Drawing.Point(104, 282)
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
        Me.lblRange5.Location = New System.Drawing.Point(104, 204)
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
        Me.lblRange4.Location = New System.Drawing.Point(104, 165)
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
        Me.lblRange3.Location = New System.Drawing.Point(104, 126)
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
        Me.lblRange2.Location = New System.Drawing.Point(104, 87)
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
        Me.lblRange0.Location = New System.Drawing.Point(104, 9)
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
        Me.ComboBoxMsgB7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgB7.Location = New System.Drawing.Point(385, 281)
        Me.ComboBoxMsgB7.Name = "ComboBoxMsgB7"
        Me.ComboBoxMsgB7.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB7.TabIndex = 300
        '
        'lblRange1
        '
        Me.lblRange1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRange1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange1.Location = New System.Drawing.Point(104, 48)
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
        Me.ComboBoxMsgA7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgA7.Location = New System.Drawing.Point(318, 281)
        Me.ComboBoxMsgA7.Name = "ComboBoxMsgA7"
        Me.ComboBoxMsgA7.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA7.TabIndex = 300
        '
        'ComboBoxMsgB6
        '
        Me.ComboBoxMsgB6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB6.FormattingEnabled = True
        Me.ComboBoxMsgB6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgB6.Location = New System.Drawing.Point(385, 242)
        Me.ComboBoxMsgB6.Name = "ComboBoxMsgB6"
        Me.ComboBoxMsgB6.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB6.TabIndex = 301
        '
        'ComboBoxMsgA6
        '
        Me.ComboBoxMsgA6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA6.FormattingEnabled = True
        Me.ComboBoxMsgA6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgA6.Location = New System.Drawing.Point(318, 242)
        Me.ComboBoxMsgA6.Name = "ComboBoxMsgA6"
        Me.ComboBoxMsgA6.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA6.TabIndex = 302
        '
        'ComboBoxMsgB5
        '
        Me.ComboBoxMsgB5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB5.FormattingEnabled = True
        Me.ComboBoxMsgB5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgB5.Location = New System.Drawing.Point(385, 203)
        Me.ComboBoxMsgB5.Name = "ComboBoxMsgB5"
        Me.ComboBoxMsgB5.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB5.TabIndex = 303
        '
        'ComboBoxMsgA5
        '
        Me.ComboBoxMsgA5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA5.FormattingEnabled = True
        Me.ComboBoxMsgA5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgA5.Location = New System.Drawing.Point(318, 203)
        Me.ComboBoxMsgA5.Name = "ComboBoxMsgA5"
        Me.ComboBoxMsgA5.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA5.TabIndex = 300
        '
        'ComboBoxMsgB4
        '
        Me.ComboBoxMsgB4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB4.FormattingEnabled = True
        Me.ComboBoxMsgB4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgB4.Location = New System.Drawing.Point(385, 164)
        Me.ComboBoxMsgB4.Name = "ComboBoxMsgB4"
        Me.ComboBoxMsgB4.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB4.TabIndex = 301
        '
        'ComboBoxMsgA4
        '
        Me.ComboBoxMsgA4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA4.FormattingEnabled = True
        Me.ComboBoxMsgA4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgA4.Location = New System.Drawing.Point(318, 164)
        Me.ComboBoxMsgA4.Name = "ComboBoxMsgA4"
        Me.ComboBoxMsgA4.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA4.TabIndex = 302
        '
        'ComboBoxMsgB3
        '
        Me.ComboBoxMsgB3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB3.FormattingEnabled = True
        Me.ComboBoxMsgB3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgB3.Location = New System.Drawing.Point(385, 125)
        Me.ComboBoxMsgB3.Name = "ComboBoxMsgB3"
        Me.ComboBoxMsgB3.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB3.TabIndex = 303
        '
        'ComboBoxMsgA3
        '
        Me.ComboBoxMsgA3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA3.FormattingEnabled = True
        Me.ComboBoxMsgA3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgA3.Location = New System.Drawing.Point(318, 125)
        Me.ComboBoxMsgA3.Name = "ComboBoxMsgA3"
        Me.ComboBoxMsgA3.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA3.TabIndex = 304
        '
        'ComboBoxMsgB2
        '
        Me.ComboBoxMsgB2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB2.FormattingEnabled = True
        Me.ComboBoxMsgB2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgB2.Location = New System.Drawing.Point(385, 86)
        Me.ComboBoxMsgB2.Name = "ComboBoxMsgB2"
        Me.ComboBoxMsgB2.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB2.TabIndex = 300
        '
        'ComboBoxMsgA2
        '
        Me.ComboBoxMsgA2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA2.FormattingEnabled = True
        Me.ComboBoxMsgA2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgA2.Location = New System.Drawing.Point(318, 86)
        Me.ComboBoxMsgA2.Name = "ComboBoxMsgA2"
        Me.ComboBoxMsgA2.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA2.TabIndex = 301
        '
        'ComboBoxMsgA1
        '
        Me.ComboBoxMsgA1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA1.FormattingEnabled = True
        Me.ComboBoxMsgA1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgA1.Location = New System.Drawing.Point(318, 47)
        Me.ComboBoxMsgA1.Name = "ComboBoxMsgA1"
        Me.ComboBoxMsgA1.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA1.TabIndex = 302
        '
        'CheckBoxAlert7
        '
        Me.CheckBoxAlert7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert7.AutoSize = True
        Me.CheckBoxAlert7.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert7.Location = New System.Drawing.Point(264, 286)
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
        Me.CheckBoxAlert6.Location = New System.Drawing.Point(264, 247)
        Me.CheckBoxAlert6.Name = "CheckBoxAlert6"
        Me.CheckBoxAlert6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert6.TabIndex = 297
        Me.CheckBoxAlert6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert6.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert5
        '
        Me.CheckBoxAlert5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert5.AutoSize = True
        Me.CheckBoxAlert5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert5.Location = New System.Drawing.Point(264, 208)
        Me.CheckBoxAlert5.Name = "CheckBoxAlert5"
        Me.CheckBoxAlert5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert5.TabIndex = 296
        Me.CheckBoxAlert5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert5.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert4
        '
        Me.CheckBoxAlert4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert4.AutoSize = True
        Me.CheckBoxAlert4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert4.Location = New System.Drawing.Point(264, 169)
        Me.CheckBoxAlert4.Name = "CheckBoxAlert4"
        Me.CheckBoxAlert4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert4.TabIndex = 295
        Me.CheckBoxAlert4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert4.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert3
        '
        Me.CheckBoxAlert3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert3.AutoSize = True
        Me.CheckBoxAlert3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert3.Location = New System.Drawing.Point(264, 130)
        Me.CheckBoxAlert3.Name = "CheckBoxAlert3"
        Me.CheckBoxAlert3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert3.TabIndex = 294
        Me.CheckBoxAlert3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert3.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert2
        '
        Me.CheckBoxAlert2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert2.AutoSize = True
        Me.CheckBoxAlert2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert2.Location = New System.Drawing.Point(264, 91)
        Me.CheckBoxAlert2.Name = "CheckBoxAlert2"
        Me.CheckBoxAlert2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert2.TabIndex = 293
        Me.CheckBoxAlert2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert2.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert0
        '
        Me.CheckBoxAlert0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert0.AutoSize = True
        Me.CheckBoxAlert0.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert0.Location = New System.Drawing.Point(264, 13)
        Me.CheckBoxAlert0.Name = "CheckBoxAlert0"
        Me.CheckBoxAlert0.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert0.TabIndex = 14
        Me.CheckBoxAlert0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert0.UseVisualStyleBackColor = True
        '
        'CheckBoxAlert1
        '
        Me.CheckBoxAlert1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckBoxAlert1.AutoSize = True
        Me.CheckBoxAlert1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert1.Location = New System.Drawing.Point(264, 52)
        Me.CheckBoxAlert1.Name = "CheckBoxAlert1"
        Me.CheckBoxAlert1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert1.TabIndex = 15
        Me.CheckBoxAlert1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert1.UseVisualStyleBackColor = True
        '
        'lblRange6
        '
        Me.lblRange6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRange6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange6.Location = New System.Drawing.Point(104, 243)
        Me.lblRange6.Name = "lblRange6"
        Me.lblRange6.Size = New System.Drawing.Size(21, 22)
        Me.lblRange6.TabIndex = 296
        Me.lblRange6.Text = "to"
        Me.lblRange6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxMsgB1
        '
        Me.ComboBoxMsgB1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB1.FormattingEnabled = True
        Me.ComboBoxMsgB1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgB1.Location = New System.Drawing.Point(385, 47)
        Me.ComboBoxMsgB1.Name = "ComboBoxMsgB1"
        Me.ComboBoxMsgB1.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB1.TabIndex = 303
        '
        'ComboBoxMsgB0
        '
        Me.ComboBoxMsgB0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB0.FormattingEnabled = True
        Me.ComboBoxMsgB0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxMsgB0.Location = New System.Drawing.Point(385, 8)
        Me.ComboBoxMsgB0.MaxLength = 1000
        Me.ComboBoxMsgB0.Name = "ComboBoxMsgB0"
        Me.ComboBoxMsgB0.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB0.TabIndex = 304
        '
        'LabelCopyRange6
        '
        Me.LabelCopyRange6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelCopyRange6.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelCopyRange6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LabelCopyRange6.Location = New System.Drawing.Point(132, 242)
        Me.LabelCopyRange6.Name = "LabelCopyRange6"
        Me.LabelCopyRange6.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange6.TabIndex = 330
        Me.LabelCopyRange6.Text = "0.000"
        Me.LabelCopyRange6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMsgBHeader
        '
        Me.LabelMsgBHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMsgBHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgBHeader.Location = New System.Drawing.Point(404, 73)
        Me.LabelMsgBHeader.Name = "LabelMsgBHeader"
        Me.LabelMsgBHeader.Size = New System.Drawing.Size(72, 20)
        Me.LabelMsgBHeader.TabIndex = 288
        Me.LabelMsgBHeader.Text = "Msg B"
        Me.LabelMsgBHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMsgAHeader
        '
        Me.LabelMsgAHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMsgAHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgAHeader.Location = New System.Drawing.Point(341, 73)
        Me.LabelMsgAHeader.Name = "LabelMsgAHeader"
        Me.LabelMsgAHeader.Size = New System.Drawing.Size(58, 20)
        Me.LabelMsgAHeader.TabIndex = 287
        Me.LabelMsgAHeader.Text = "Msg A"
        Me.LabelMsgAHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelAlertHeader
        '
        Me.LabelAlertHeader.BackColor = System.Drawing.Color.Transparent
	End Sub


End Class
