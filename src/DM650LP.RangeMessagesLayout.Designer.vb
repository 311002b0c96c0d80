Partial Class DM650LP
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'LabelCopyRange3
        '
        Me.LabelCopyRange3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCopyRange3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRange3.ForeColor = System.Drawing.Color.Gray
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
        Me.LabelCopyRange2.ForeColor = System.Drawing.Color.Gray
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
        Me.LabelCopyRange1.ForeColor = System.Drawing.Color.Gray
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
        Me.LabelCopyRange0.ForeColor = System.Drawing.Color.Gray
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
        Me.NumericUpDownRange7.Location = New System.Drawing.Point(4, 280)
        Me.NumericUpDownRange7.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange7.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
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
        Me.NumericUpDownRange6.Location = New System.Drawing.Point(4, 241)
        Me.NumericUpDownRange6.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange6.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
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
        Me.NumericUpDownRange5.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange5.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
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
        Me.NumericUpDownRange4.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange4.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.NumericUpDownRange4.Name = "NumericUpDownRange4"
        Me.NumericUpDownRange4.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange4.TabIndex = 314
        Me.NumericUpDownRange4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange4.Value = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        '
        'NumericUpDownRange3
        '
        Me.NumericUpDownRange3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange3.DecimalPlaces = 1
        Me.NumericUpDownRange3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange3.Location = New System.Drawing.Point(4, 125)
        Me.NumericUpDownRange3.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange3.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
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
        Me.NumericUpDownRange2.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange2.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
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
        Me.NumericUpDownRange1.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange1.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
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
        Me.lblRange7.Location = New System.Drawing.Point(104, 281)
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
        Me.ComboBoxMsgB7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB7.Location = New System.Drawing.Point(385, 280)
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
        Me.ComboBoxMsgA7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA7.Location = New System.Drawing.Point(318, 280)
        Me.ComboBoxMsgA7.Name = "ComboBoxMsgA7"
        Me.ComboBoxMsgA7.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA7.TabIndex = 300
        '
        'ComboBoxMsgB6
        '
        Me.ComboBoxMsgB6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB6.FormattingEnabled = True
        Me.ComboBoxMsgB6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB6.Location = New System.Drawing.Point(385, 241)
        Me.ComboBoxMsgB6.Name = "ComboBoxMsgB6"
        Me.ComboBoxMsgB6.Size = New System.Drawing.Size(62, 24)
        Me.ComboBoxMsgB6.TabIndex = 301
        '
        'ComboBoxMsgA6
        '
        Me.ComboBoxMsgA6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgA6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA6.FormattingEnabled = True
        Me.ComboBoxMsgA6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA6.Location = New System.Drawing.Point(318, 241)
        Me.ComboBoxMsgA6.Name = "ComboBoxMsgA6"
        Me.ComboBoxMsgA6.Size = New System.Drawing.Size(58, 24)
        Me.ComboBoxMsgA6.TabIndex = 302
        '
        'ComboBoxMsgB5
        '
        Me.ComboBoxMsgB5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBoxMsgB5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB5.FormattingEnabled = True
        Me.ComboBoxMsgB5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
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
        Me.ComboBoxMsgA5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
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
        Me.ComboBoxMsgB4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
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
        Me.ComboBoxMsgA4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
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
        Me.ComboBoxMsgB3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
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
        Me.ComboBoxMsgA3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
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
        Me.ComboBoxMsgB2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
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
        Me.ComboBoxMsgA2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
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
        Me.ComboBoxMsgA1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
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
        Me.CheckBoxAlert7.Location = New System.Drawing.Point(264, 285)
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
        Me.CheckBoxAlert6.Location = New System.Drawing.Point(264, 246)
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
        Me.lblRange6.Location = New System.Drawing.Point(104, 242)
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
        Me.ComboBoxMsgB1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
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
        Me.ComboBoxMsgB0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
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
        Me.LabelCopyRange6.Location = New System.Drawing.Point(132, 241)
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
        Me.LabelMsgBHeader.Location = New System.Drawing.Point(406, 66)
        Me.LabelMsgBHeader.Name = "LabelMsgBHeader"
        Me.LabelMsgBHeader.Size = New System.Drawing.Size(62, 20)
        Me.LabelMsgBHeader.TabIndex = 498
        Me.LabelMsgBHeader.Text = "Msg B"
        Me.LabelMsgBHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMsgAHeader
        '
        Me.LabelMsgAHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMsgAHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgAHeader.Location = New System.Drawing.Point(339, 66)
        Me.LabelMsgAHeader.Name = "LabelMsgAHeader"
        Me.LabelMsgAHeader.Size = New System.Drawing.Size(58, 20)
        Me.LabelMsgAHeader.TabIndex = 497
        Me.LabelMsgAHeader.Text = "Msg A"
        Me.LabelMsgAHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelAlertHeader
        '
        Me.LabelAlertHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelAlertHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlertHeader.Location = New System.Drawing.Point(248, 65)
        Me.LabelAlertHeader.Name = "LabelAlertHeader"
        Me.LabelAlertHeader.Size = New System.Drawing.Size(95, 20)
        Me.LabelAlertHeader.TabIndex = 496
        Me.LabelAlertHeader.Text = "Alert (LED)"
        Me.LabelAlertHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelRangeHeader
        '
        Me.LabelRangeHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelRangeHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRangeHeader.ForeColor = System.Drawing.Color.Blue
        Me.LabelRangeHeader.Location = New System.Drawing.Point(25, 66)
        Me.LabelRangeHeader.Name = "LabelRangeHeader"
        Me.LabelRangeHeader.Size = New System.Drawing.Size(222, 20)
        Me.LabelRangeHeader.TabIndex = 495
        Me.LabelRangeHeader.Text = "PV Range "
        Me.LabelRangeHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber12
        '
        Me.LabelNumber12.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber12.Location = New System.Drawing.Point(492, 345)
        Me.LabelNumber12.Name = "LabelNumber12"
        Me.LabelNumber12.Size = New System.Drawing.Size(30, 51)
        Me.LabelNumber12.TabIndex = 492
        Me.LabelNumber12.Text = "12"
        Me.LabelNumber12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxPV_units_message
        '
        Me.TextBoxPV_units_message.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxPV_units_message.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPV_units_message.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPV_units_message.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBoxPV_units_message.Location = New System.Drawing.Point(523, 270)
        Me.TextBoxPV_units_message.MaxLength = 32
        Me.TextBoxPV_units_message.Name = "TextBoxPV_units_message"
        Me.TextBoxPV_units_message.ReadOnly = True
        Me.TextBoxPV_units_message.Size = New System.Drawing.Size(401, 22)
        Me.TextBoxPV_units_message.TabIndex = 491
        Me.TextBoxPV_units_message.Text = "PV units"
        '
        'LabelNumber11
        '
        Me.LabelNumber11.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber11.Location = New System.Drawing.Point(492, 320)
        Me.LabelNumber11.Name = "LabelNumber11"
        Me.LabelNumber11.Size = New System.Drawing.Size(30, 22)
        Me.LabelNumber11.TabIndex = 490
        Me.LabelNumber11.Text = "11"
        Me.LabelNumber11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxSignalError
        '
        Me.TextBoxSignalError.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxSignalError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSignalError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSignalError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBoxSignalError.Location = New System.Drawing.Point(523, 245)
        Me.TextBoxSignalError.MaxLength = 32
        Me.TextBoxSignalError.Name = "TextBoxSignalError"
        Me.TextBoxSignalError.ReadOnly = True
        Me.TextBoxSignalError.Size = New System.Drawing.Size(401, 22)
        Me.TextBoxSignalError.TabIndex = 489
        Me.TextBoxSignalError.Text = "Signal Error"
        '
        'TextBoxMsgNotDisplayed
        '
        Me.TextBoxMsgNotDisplayed.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxMsgNotDisplayed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMsgNotDisplayed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxMsgNotDisplayed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBoxMsgNotDisplayed.Location = New System.Drawing.Point(523, 59)
        Me.TextBoxMsgNotDisplayed.MaxLength = 32
        Me.TextBoxMsgNotDisplayed.Name = "TextBoxMsgNotDisplayed"
        Me.TextBoxMsgNotDisplayed.ReadOnly = True
        Me.TextBoxMsgNotDisplayed.Size = New System.Drawing.Size(401, 22)
        Me.TextBoxMsgNotDisplayed.TabIndex = 488
        Me.TextBoxMsgNotDisplayed.Text = "Message Not Displayed"
        '
        'LabelNumber0
        '
        Me.LabelNumber0.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber0.Location = New System.Drawing.Point(492, 59)
        Me.LabelNumber0.Name = "LabelNumber0"
        Me.LabelNumber0.Size = New System.Drawing.Size(30, 22)
        Me.LabelNumber0.TabIndex = 487
        Me.LabelNumber0.Text = "0"
        Me.LabelNumber0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMessageHeader
        '
        Me.LabelMessageHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMessageHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMessageHeader.Location = New System.Drawing.Point(523, 38)
        Me.LabelMessageHeader.Name = "LabelMessageHeader"
        Me.LabelMessageHeader.Size = New System.Drawing.Size(401, 20)
        Me.LabelMessageHeader.TabIndex = 486
        Me.LabelMessageHeader.Text = "Message"
        Me.LabelMessageHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumberHeader
        '
        Me.LabelNumberHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumberHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumberHeader.Location = New System.Drawing.Point(491, 38)
        Me.LabelNumberHeader.Name = "LabelNumberHeader"
        Me.LabelNumberHeader.Size = New System.Drawing.Size(37, 20)
        Me.LabelNumberHeader.TabIndex = 485
        Me.LabelNumberHeader.Text = "No"
        Me.LabelNumberHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxDateTimeNow
        '
        Me.TextBoxDateTimeNow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxDateTimeNow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDateTimeNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDateTimeNow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBoxDateTimeNow.Location = New System.Drawing.Point(523, 320)
        Me.TextBoxDateTimeNow.MaxLength = 32
        Me.TextBoxDateTimeNow.Name = "TextBoxDateTimeNow"
        Me.TextBoxDateTimeNow.ReadOnly = True
        Me.TextBoxDateTimeNow.Size = New System.Drawing.Size(401, 22)
        Me.TextBoxDateTimeNow.TabIndex = 483
        Me.TextBoxDateTimeNow.Text = "Time Date Now"
        '
        'TextBoxSensorError
        '
        Me.TextBoxSensorError.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TextBoxSensorError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSensorError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSensorError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBoxSensorError.Location = New System.Drawing.Point(523, 295)
        Me.TextBoxSensorError.MaxLength = 32
        Me.TextBoxSensorError.Name = "TextBoxSensorError"
        Me.TextBoxSensorError.ReadOnly = True
        Me.TextBoxSensorError.Size = New System.Drawing.Size(401, 22)
        Me.TextBoxSensorError.TabIndex = 481
        Me.TextBoxSensorError.Text = "Loop Signal in mA "
        '
        'LabelNumber10
        '
        Me.LabelNumber10.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber10.Location = New System.Drawing.Point(492, 295)
        Me.LabelNumber10.Name = "LabelNumber10"
        Me.LabelNumber10.Size = New System.Drawing.Size(30, 22)
        Me.LabelNumber10.TabIndex = 480
        Me.LabelNumber10.Text = "10"
        Me.LabelNumber10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber9
        '
        Me.LabelNumber9.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber9.Location = New System.Drawing.Point(492, 270)
        Me.LabelNumber9.Name = "LabelNumber9"
        Me.LabelNumber9.Size = New System.Drawing.Size(30, 22)
        Me.LabelNumber9.TabIndex = 477
        Me.LabelNumber9.Text = "9"
        Me.LabelNumber9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber8
        '
        Me.LabelNumber8.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber8.Location = New System.Drawing.Point(492, 245)
        Me.LabelNumber8.Name = "LabelNumber8"
        Me.LabelNumber8.Size = New System.Drawing.Size(30, 22)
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
        Me.TextBoxmessage6.Location = New System.Drawing.Point(523, 222)
        Me.TextBoxmessage6.MaxLength = 32
        Me.TextBoxmessage6.Name = "TextBoxmessage6"
        Me.TextBoxmessage6.Size = New System.Drawing.Size(401, 20)
        Me.TextBoxmessage6.TabIndex = 471
        '
        'LabelNumber7
        '
        Me.LabelNumber7.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber7.Location = New System.Drawing.Point(492, 222)
        Me.LabelNumber7.Name = "LabelNumber7"
        Me.LabelNumber7.Size = New System.Drawing.Size(30, 20)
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
        Me.TextBoxmessage5.Location = New System.Drawing.Point(523, 199)
        Me.TextBoxmessage5.MaxLength = 32
        Me.TextBoxmessage5.Name = "TextBoxmessage5"
        Me.TextBoxmessage5.Size = New System.Drawing.Size(401, 20)
        Me.TextBoxmessage5.TabIndex = 469
        '
        'LabelNumber6
        '
        Me.LabelNumber6.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber6.Location = New System.Drawing.Point(492, 199)
        Me.LabelNumber6.Name = "LabelNumber6"
        Me.LabelNumber6.Size = New System.Drawing.Size(30, 20)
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
        Me.TextBoxmessage4.Location = New System.Drawing.Point(523, 176)
        Me.TextBoxmessage4.MaxLength = 32
        Me.TextBoxmessage4.Name = "TextBoxmessage4"
        Me.TextBoxmessage4.Size = New System.Drawing.Size(401, 20)
        Me.TextBoxmessage4.TabIndex = 467
        '
        'LabelNumber5
        '
        Me.LabelNumber5.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber5.Location = New System.Drawing.Point(492, 176)
        Me.LabelNumber5.Name = "LabelNumber5"
        Me.LabelNumber5.Size = New System.Drawing.Size(30, 20)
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
        Me.TextBoxmessage3.Location = New System.Drawing.Point(523, 153)
        Me.TextBoxmessage3.MaxLength = 32
        Me.TextBoxmessage3.Name = "TextBoxmessage3"
        Me.TextBoxmessage3.Size = New System.Drawing.Size(401, 20)
        Me.TextBoxmessage3.TabIndex = 465
        '
        'LabelNumber4
        '
        Me.LabelNumber4.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber4.Location = New System.Drawing.Point(492, 153)
        Me.LabelNumber4.Name = "LabelNumber4"
        Me.LabelNumber4.Size = New System.Drawing.Size(30, 20)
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
        Me.TextBoxmessage2.Location = New System.Drawing.Point(523, 130)
        Me.TextBoxmessage2.MaxLength = 32
        Me.TextBoxmessage2.Name = "TextBoxmessage2"
        Me.TextBoxmessage2.Size = New System.Drawing.Size(401, 20)
        Me.TextBoxmessage2.TabIndex = 463
        '
        'LabelNumber3
        '
        Me.LabelNumber3.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
