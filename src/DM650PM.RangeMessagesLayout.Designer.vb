Partial Class DM650PM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'NumericUpDownRange2
        '
        Me.NumericUpDownRange2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange2.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'NumericUpDownRange1
        '
        Me.NumericUpDownRange1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange1.DecimalPlaces = 1
        Me.NumericUpDownRange1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange1.Location = New System.Drawing.Point(4, 47)
        Me.NumericUpDownRange1.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.NumericUpDownRange1.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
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
        Me.ComboBoxMsgB7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgB7.Location = New System.Drawing.Point(385, 282)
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
        Me.ComboBoxMsgA7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgA7.Location = New System.Drawing.Point(318, 282)
        Me.ComboBoxMsgA7.Name = "ComboBoxMsgA7"
        Me.ComboBoxMsgA7.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA7.TabIndex = 300
        '
        'ComboBoxMsgB6
        '
        Me.ComboBoxMsgB6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB6.FormattingEnabled = True
        Me.ComboBoxMsgB6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgB6.Location = New System.Drawing.Point(385, 243)
        Me.ComboBoxMsgB6.Name = "ComboBoxMsgB6"
        Me.ComboBoxMsgB6.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB6.TabIndex = 301
        '
        'ComboBoxMsgA6
        '
        Me.ComboBoxMsgA6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA6.FormattingEnabled = True
        Me.ComboBoxMsgA6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgA6.Location = New System.Drawing.Point(318, 243)
        Me.ComboBoxMsgA6.Name = "ComboBoxMsgA6"
        Me.ComboBoxMsgA6.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA6.TabIndex = 302
        '
        'ComboBoxMsgB5
        '
        Me.ComboBoxMsgB5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB5.FormattingEnabled = True
        Me.ComboBoxMsgB5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgB5.Location = New System.Drawing.Point(385, 204)
        Me.ComboBoxMsgB5.Name = "ComboBoxMsgB5"
        Me.ComboBoxMsgB5.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB5.TabIndex = 303
        '
        'ComboBoxMsgA5
        '
        Me.ComboBoxMsgA5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA5.FormattingEnabled = True
        Me.ComboBoxMsgA5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgA5.Location = New System.Drawing.Point(318, 204)
        Me.ComboBoxMsgA5.Name = "ComboBoxMsgA5"
        Me.ComboBoxMsgA5.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA5.TabIndex = 300
        '
        'ComboBoxMsgB4
        '
        Me.ComboBoxMsgB4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB4.FormattingEnabled = True
        Me.ComboBoxMsgB4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgB4.Location = New System.Drawing.Point(385, 165)
        Me.ComboBoxMsgB4.Name = "ComboBoxMsgB4"
        Me.ComboBoxMsgB4.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB4.TabIndex = 301
        '
        'ComboBoxMsgA4
        '
        Me.ComboBoxMsgA4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA4.FormattingEnabled = True
        Me.ComboBoxMsgA4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgA4.Location = New System.Drawing.Point(318, 165)
        Me.ComboBoxMsgA4.Name = "ComboBoxMsgA4"
        Me.ComboBoxMsgA4.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA4.TabIndex = 302
        '
        'ComboBoxMsgB3
        '
        Me.ComboBoxMsgB3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB3.FormattingEnabled = True
        Me.ComboBoxMsgB3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgB3.Location = New System.Drawing.Point(385, 126)
        Me.ComboBoxMsgB3.Name = "ComboBoxMsgB3"
        Me.ComboBoxMsgB3.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB3.TabIndex = 303
        '
        'ComboBoxMsgA3
        '
        Me.ComboBoxMsgA3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA3.FormattingEnabled = True
        Me.ComboBoxMsgA3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgA3.Location = New System.Drawing.Point(318, 126)
        Me.ComboBoxMsgA3.Name = "ComboBoxMsgA3"
        Me.ComboBoxMsgA3.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA3.TabIndex = 304
        '
        'ComboBoxMsgB2
        '
        Me.ComboBoxMsgB2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB2.FormattingEnabled = True
        Me.ComboBoxMsgB2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgB2.Location = New System.Drawing.Point(385, 87)
        Me.ComboBoxMsgB2.Name = "ComboBoxMsgB2"
        Me.ComboBoxMsgB2.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB2.TabIndex = 300
        '
        'ComboBoxMsgA2
        '
        Me.ComboBoxMsgA2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA2.FormattingEnabled = True
        Me.ComboBoxMsgA2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgA2.Location = New System.Drawing.Point(318, 87)
        Me.ComboBoxMsgA2.Name = "ComboBoxMsgA2"
        Me.ComboBoxMsgA2.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA2.TabIndex = 301
        '
        'ComboBoxMsgA1
        '
        Me.ComboBoxMsgA1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA1.FormattingEnabled = True
        Me.ComboBoxMsgA1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgA1.Location = New System.Drawing.Point(318, 48)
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
        Me.ComboBoxMsgB1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgB1.Location = New System.Drawing.Point(385, 48)
        Me.ComboBoxMsgB1.Name = "ComboBoxMsgB1"
        Me.ComboBoxMsgB1.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB1.TabIndex = 303
        '
        'ComboBoxMsgB0
        '
        Me.ComboBoxMsgB0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB0.FormattingEnabled = True
        Me.ComboBoxMsgB0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBoxMsgB0.Location = New System.Drawing.Point(385, 9)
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
        Me.LabelMsgBHeader.Size = New System.Drawing.Size(63, 20)
        Me.LabelMsgBHeader.TabIndex = 501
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
        Me.LabelMsgAHeader.TabIndex = 500
        Me.LabelMsgAHeader.Text = "Msg A"
        Me.LabelMsgAHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelAlertHeader
        '
        Me.LabelAlertHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelAlertHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlertHeader.Location = New System.Drawing.Point(249, 72)
        Me.LabelAlertHeader.Name = "LabelAlertHeader"
        Me.LabelAlertHeader.Size = New System.Drawing.Size(93, 20)
        Me.LabelAlertHeader.TabIndex = 499
        Me.LabelAlertHeader.Text = "Alert (LED)"
        Me.LabelAlertHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelRangeHeader
        '
        Me.LabelRangeHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelRangeHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRangeHeader.ForeColor = System.Drawing.Color.Blue
        Me.LabelRangeHeader.Location = New System.Drawing.Point(26, 73)
        Me.LabelRangeHeader.Name = "LabelRangeHeader"
        Me.LabelRangeHeader.Size = New System.Drawing.Size(223, 20)
        Me.LabelRangeHeader.TabIndex = 498
        Me.LabelRangeHeader.Text = "Range  °C"
        '
        'ComboBoxrelaymessage_off_A
        '
        Me.ComboBoxrelaymessage_off_A.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_off_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_off_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrelaymessage_off_A.FormattingEnabled = True
        Me.ComboBoxrelaymessage_off_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.ComboBoxrelaymessage_off_A.Location = New System.Drawing.Point(789, 373)
        Me.ComboBoxrelaymessage_off_A.Name = "ComboBoxrelaymessage_off_A"
        Me.ComboBoxrelaymessage_off_A.Size = New System.Drawing.Size(91, 24)
        Me.ComboBoxrelaymessage_off_A.TabIndex = 475
        '
        'ComboBoxrelaymessage_on_A
        '
        Me.ComboBoxrelaymessage_on_A.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_on_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_on_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxrelaymessage_on_A.FormattingEnabled = True
        Me.ComboBoxrelaymessage_on_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", ""})
        Me.ComboBoxrelaymessage_on_A.Location = New System.Drawing.Point(683, 373)
        Me.ComboBoxrelaymessage_on_A.Name = "ComboBoxrelaymessage_on_A"
        Me.ComboBoxrelaymessage_on_A.Size = New System.Drawing.Size(91, 24)
        Me.ComboBoxrelaymessage_on_A.TabIndex = 474
        '
        'labelMessage11Off
        '
        Me.labelMessage11Off.BackColor = System.Drawing.Color.Transparent
        Me.labelMessage11Off.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMessage11Off.ForeColor = System.Drawing.Color.Black
        Me.labelMessage11Off.Location = New System.Drawing.Point(789, 353)
        Me.labelMessage11Off.Name = "labelMessage11Off"
        Me.labelMessage11Off.Size = New System.Drawing.Size(91, 20)
        Me.labelMessage11Off.TabIndex = 473
        Me.labelMessage11Off.Text = "Off Msg No:"
        Me.labelMessage11Off.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelMessage11On
        '
        Me.labelMessage11On.BackColor = System.Drawing.Color.Transparent
        Me.labelMessage11On.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMessage11On.ForeColor = System.Drawing.Color.Black
        Me.labelMessage11On.Location = New System.Drawing.Point(683, 353)
        Me.labelMessage11On.Name = "labelMessage11On"
        Me.labelMessage11On.Size = New System.Drawing.Size(91, 20)
        Me.labelMessage11On.TabIndex = 472
        Me.labelMessage11On.Text = "On Msg No:"
        Me.labelMessage11On.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRelayMessage
        '
        Me.lblRelayMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblRelayMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRelayMessage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblRelayMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelayMessage.Location = New System.Drawing.Point(555, 347)
        Me.lblRelayMessage.Name = "lblRelayMessage"
        Me.lblRelayMessage.Size = New System.Drawing.Size(362, 51)
        Me.lblRelayMessage.TabIndex = 497
        Me.lblRelayMessage.Text = "Relay Message"
        Me.lblRelayMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxSensorError
        '
        Me.TextBoxSensorError.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxSensorError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSensorError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSensorError.ForeColor = System.Drawing.Color.Black
        Me.TextBoxSensorError.Location = New System.Drawing.Point(555, 285)
        Me.TextBoxSensorError.MaxLength = 32
        Me.TextBoxSensorError.Name = "TextBoxSensorError"
        Me.TextBoxSensorError.ReadOnly = True
        Me.TextBoxSensorError.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxSensorError.TabIndex = 489
        Me.TextBoxSensorError.Text = "Signal Error"
        '
        'TextBoxMsgDisplay
        '
        Me.TextBoxMsgDisplay.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxMsgDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMsgDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxMsgDisplay.ForeColor = System.Drawing.Color.Black
        Me.TextBoxMsgDisplay.Location = New System.Drawing.Point(555, 51)
        Me.TextBoxMsgDisplay.MaxLength = 32
        Me.TextBoxMsgDisplay.Name = "TextBoxMsgDisplay"
        Me.TextBoxMsgDisplay.ReadOnly = True
        Me.TextBoxMsgDisplay.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxMsgDisplay.TabIndex = 488
        Me.TextBoxMsgDisplay.Text = "Message Not Displayed"
        '
        'LabelNumber0
        '
        Me.LabelNumber0.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber0.Location = New System.Drawing.Point(521, 51)
        Me.LabelNumber0.Name = "LabelNumber0"
        Me.LabelNumber0.Size = New System.Drawing.Size(33, 22)
        Me.LabelNumber0.TabIndex = 487
        Me.LabelNumber0.Text = "0"
        Me.LabelNumber0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMessageHeader
        '
        Me.LabelMessageHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMessageHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMessageHeader.Location = New System.Drawing.Point(555, 29)
        Me.LabelMessageHeader.Name = "LabelMessageHeader"
        Me.LabelMessageHeader.Size = New System.Drawing.Size(301, 20)
        Me.LabelMessageHeader.TabIndex = 486
        Me.LabelMessageHeader.Text = "Message"
        Me.LabelMessageHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumberHeader
        '
        Me.LabelNumberHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumberHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumberHeader.Location = New System.Drawing.Point(521, 29)
        Me.LabelNumberHeader.Name = "LabelNumberHeader"
        Me.LabelNumberHeader.Size = New System.Drawing.Size(37, 20)
        Me.LabelNumberHeader.TabIndex = 485
        Me.LabelNumberHeader.Text = "No"
        Me.LabelNumberHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxTimeDateNow
        '
        Me.TextBoxTimeDateNow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxTimeDateNow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTimeDateNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTimeDateNow.ForeColor = System.Drawing.Color.Black
        Me.TextBoxTimeDateNow.Location = New System.Drawing.Point(555, 316)
        Me.TextBoxTimeDateNow.MaxLength = 32
        Me.TextBoxTimeDateNow.Name = "TextBoxTimeDateNow"
        Me.TextBoxTimeDateNow.ReadOnly = True
        Me.TextBoxTimeDateNow.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxTimeDateNow.TabIndex = 483
        Me.TextBoxTimeDateNow.Text = "Time Date Now"
        '
        'LabelNumber10
        '
        Me.LabelNumber10.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber10.Location = New System.Drawing.Point(521, 347)
        Me.LabelNumber10.Name = "LabelNumber10"
        Me.LabelNumber10.Size = New System.Drawing.Size(33, 50)
        Me.LabelNumber10.TabIndex = 480
        Me.LabelNumber10.Text = "10"
        Me.LabelNumber10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber9
        '
        Me.LabelNumber9.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber9.Location = New System.Drawing.Point(521, 316)
        Me.LabelNumber9.Name = "LabelNumber9"
        Me.LabelNumber9.Size = New System.Drawing.Size(33, 22)
        Me.LabelNumber9.TabIndex = 477
        Me.LabelNumber9.Text = "9"
        Me.LabelNumber9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber8
        '
        Me.LabelNumber8.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber8.Location = New System.Drawing.Point(521, 285)
        Me.LabelNumber8.Name = "LabelNumber8"
        Me.LabelNumber8.Size = New System.Drawing.Size(33, 22)
        Me.LabelNumber8.TabIndex = 476
        Me.LabelNumber8.Text = "8"
        Me.LabelNumber8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage6
        '
        Me.TextBoxmessage6.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage6.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage6.Location = New System.Drawing.Point(555, 256)
        Me.TextBoxmessage6.MaxLength = 32
        Me.TextBoxmessage6.Name = "TextBoxmessage6"
        Me.TextBoxmessage6.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage6.TabIndex = 471
        '
        'LabelNumber7
        '
        Me.LabelNumber7.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber7.Location = New System.Drawing.Point(521, 256)
        Me.LabelNumber7.Name = "LabelNumber7"
        Me.LabelNumber7.Size = New System.Drawing.Size(33, 20)
        Me.LabelNumber7.TabIndex = 470
        Me.LabelNumber7.Text = "7"
        Me.LabelNumber7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage5
        '
        Me.TextBoxmessage5.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage5.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage5.Location = New System.Drawing.Point(555, 227)
        Me.TextBoxmessage5.MaxLength = 32
        Me.TextBoxmessage5.Name = "TextBoxmessage5"
        Me.TextBoxmessage5.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage5.TabIndex = 469
        '
        'LabelNumber6
        '
        Me.LabelNumber6.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber6.Location = New System.Drawing.Point(521, 227)
        Me.LabelNumber6.Name = "LabelNumber6"
        Me.LabelNumber6.Size = New System.Drawing.Size(33, 20)
        Me.LabelNumber6.TabIndex = 468
        Me.LabelNumber6.Text = "6"
        Me.LabelNumber6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage4
        '
        Me.TextBoxmessage4.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage4.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage4.Location = New System.Drawing.Point(555, 198)
        Me.TextBoxmessage4.MaxLength = 32
        Me.TextBoxmessage4.Name = "TextBoxmessage4"
        Me.TextBoxmessage4.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage4.TabIndex = 467
        '
        'LabelNumber5
        '
        Me.LabelNumber5.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber5.Location = New System.Drawing.Point(521, 198)
        Me.LabelNumber5.Name = "LabelNumber5"
        Me.LabelNumber5.Size = New System.Drawing.Size(33, 20)
        Me.LabelNumber5.TabIndex = 466
        Me.LabelNumber5.Text = "5"
        Me.LabelNumber5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage3
        '
        Me.TextBoxmessage3.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage3.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage3.Location = New System.Drawing.Point(555, 169)
        Me.TextBoxmessage3.MaxLength = 32
        Me.TextBoxmessage3.Name = "TextBoxmessage3"
        Me.TextBoxmessage3.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage3.TabIndex = 465
        '
        'LabelNumber4
        '
        Me.LabelNumber4.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber4.Location = New System.Drawing.Point(521, 169)
        Me.LabelNumber4.Name = "LabelNumber4"
        Me.LabelNumber4.Size = New System.Drawing.Size(33, 20)
        Me.LabelNumber4.TabIndex = 464
        Me.LabelNumber4.Text = "4"
        Me.LabelNumber4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxmessage2
        '
        Me.TextBoxmessage2.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBoxmessage2.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage2.Location = New System.Drawing.Point(555, 140)
        Me.TextBoxmessage2.MaxLength = 32
        Me.TextBoxmessage2.Name = "TextBoxmessage2"
        Me.TextBoxmessage2.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage2.TabIndex = 463
        '
        'LabelNumber3
        '
        Me.LabelNumber3.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber3.Location = New System.Drawing.Point(521, 140)
        Me.LabelNumber3.Name = "LabelNumber3"
        Me.LabelNumber3.Size = New System.Drawing.Size(33, 20)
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
        Me.TextBoxmessage1.Location = New System.Drawing.Point(555, 111)
        Me.TextBoxmessage1.MaxLength = 32
        Me.TextBoxmessage1.Name = "TextBoxmessage1"
        Me.TextBoxmessage1.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage1.TabIndex = 461
        '
        'LabelNumber1
        '
        Me.LabelNumber1.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber1.Location = New System.Drawing.Point(518, 82)
        Me.LabelNumber1.Name = "LabelNumber1"
        Me.LabelNumber1.Size = New System.Drawing.Size(36, 20)
        Me.LabelNumber1.TabIndex = 458
        Me.LabelNumber1.Text = "1"
        Me.LabelNumber1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber2
        '
        Me.LabelNumber2.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber2.Location = New System.Drawing.Point(521, 111)
        Me.LabelNumber2.Name = "LabelNumber2"
        Me.LabelNumber2.Size = New System.Drawing.Size(33, 20)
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
        Me.TextBoxmessage0.Location = New System.Drawing.Point(555, 82)
        Me.TextBoxmessage0.MaxLength = 32
        Me.TextBoxmessage0.Name = "TextBoxmessage0"
        Me.TextBoxmessage0.Size = New System.Drawing.Size(362, 20)
        Me.TextBoxmessage0.TabIndex = 459
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.pnlLatLong)
        Me.TabPage1.Controls.Add(Me.PanelAndroidPasskey)
        Me.TabPage1.Controls.Add(Me.PanelTagContact)
        Me.TabPage1.Controls.Add(Me.PanelMinMax)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(943, 455)
        Me.TabPage1.TabIndex = 7
        Me.TabPage1.Text = "Other Device Options"
        '
        'pnlLatLong
        '
        Me.pnlLatLong.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlLatLong.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLatLong.Controls.Add(Me.Label24)
        Me.pnlLatLong.Controls.Add(Me.LinkLabelViewOnMaps)
        Me.pnlLatLong.Controls.Add(Me.LinkLabelLongLatSite)
        Me.pnlLatLong.Controls.Add(Me.Label20)
        Me.pnlLatLong.Controls.Add(Me.ButtonGetCoordianates)
        Me.pnlLatLong.Controls.Add(Me.Label26)
        Me.pnlLatLong.Controls.Add(Me.ButtonWriteCoordianates)
        Me.pnlLatLong.Controls.Add(Me.TextBoxLongitude)
        Me.pnlLatLong.Controls.Add(Me.TextBoxLatitude)
        Me.pnlLatLong.Location = New System.Drawing.Point(14, 311)
        Me.pnlLatLong.Name = "pnlLatLong"
        Me.pnlLatLong.Size = New System.Drawing.Size(915, 133)
        Me.pnlLatLong.TabIndex = 424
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
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(11, 73)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(222, 20)
        Me.Label20.TabIndex = 432
        Me.Label20.Text = "Longitude:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonGetCoordianates
        '
        Me.ButtonGetCoordianates.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonGetCoordianates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGetCoordianates.Location = New System.Drawing.Point(684, 31)
        Me.ButtonGetCoordianates.Name = "ButtonGetCoordianates"
        Me.ButtonGetCoordianates.Size = New System.Drawing.Size(219, 24)
        Me.ButtonGetCoordianates.TabIndex = 429
        Me.ButtonGetCoordianates.Text = "Read Coordianates"
        Me.ButtonGetCoordianates.UseVisualStyleBackColor = False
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
        Me.ButtonWriteCoordianates.Location = New System.Drawing.Point(684, 71)
        Me.ButtonWriteCoordianates.Name = "ButtonWriteCoordianates"
        Me.ButtonWriteCoordianates.Size = New System.Drawing.Size(219, 26)
        Me.ButtonWriteCoordianates.TabIndex = 430
        Me.ButtonWriteCoordianates.Text = "Set Coordianates"
        Me.ButtonWriteCoordianates.UseVisualStyleBackColor = False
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
        'PanelAndroidPasskey
        '
        Me.PanelAndroidPasskey.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.PanelAndroidPasskey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAndroidPasskey.Controls.Add(Me.SetPassKeyButton)
        Me.PanelAndroidPasskey.Controls.Add(Me.ReadID)
        Me.PanelAndroidPasskey.Controls.Add(Me.Label23)
        Me.PanelAndroidPasskey.Controls.Add(Me.NumericUpDownPassword4)
        Me.PanelAndroidPasskey.Controls.Add(Me.NumericUpDownPassword3)
    End Sub
End Class
