Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class DM650HM
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.NumericUpDownRange2_C.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumericUpDownRange2_C.Minimum = New Decimal(New Integer() {100, 0, 0, Integer.MinValue})
        Me.NumericUpDownRange2_C.Name = "NumericUpDownRange2_C"
        Me.NumericUpDownRange2_C.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange2_C.TabIndex = 310
        Me.NumericUpDownRange2_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange2_C.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'NumericUpDownRange1_C
        '
        Me.NumericUpDownRange1_C.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NumericUpDownRange1_C.DecimalPlaces = 1
        Me.NumericUpDownRange1_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownRange1_C.Location = New System.Drawing.Point(4, 47)
        Me.NumericUpDownRange1_C.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.NumericUpDownRange1_C.Minimum = New Decimal(New Integer() {100, 0, 0, Integer.MinValue})
        Me.NumericUpDownRange1_C.Name = "NumericUpDownRange1_C"
        Me.NumericUpDownRange1_C.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange1_C.TabIndex = 308
        Me.NumericUpDownRange1_C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange1_C.Value = New Decimal(New Integer() {2, 0, 0, 0})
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
        'TextBoxmessage1
        '
        Me.TextBoxmessage1.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage1.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage1.Location = New System.Drawing.Point(562, 128)
        Me.TextBoxmessage1.MaxLength = 32
        Me.TextBoxmessage1.Name = "TextBoxmessage1"
        Me.TextBoxmessage1.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxmessage1.TabIndex = 383
        '
        'TextBoxMsgDisplay
        '
        Me.TextBoxMsgDisplay.BackColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Me.TextBoxMsgDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMsgDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxMsgDisplay.ForeColor = System.Drawing.Color.Black
        Me.TextBoxMsgDisplay.Location = New System.Drawing.Point(562, 74)
        Me.TextBoxMsgDisplay.MaxLength = 32
        Me.TextBoxMsgDisplay.Name = "TextBoxMsgDisplay"
        Me.TextBoxMsgDisplay.ReadOnly = True
        Me.TextBoxMsgDisplay.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxMsgDisplay.TabIndex = 435
        Me.TextBoxMsgDisplay.Text = "Message Not Displayed"
        '
        'TextBoxTimeDateNow
        '
        Me.TextBoxTimeDateNow.BackColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Me.TextBoxTimeDateNow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTimeDateNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTimeDateNow.ForeColor = System.Drawing.Color.Black
        Me.TextBoxTimeDateNow.Location = New System.Drawing.Point(562, 317)
        Me.TextBoxTimeDateNow.MaxLength = 32
        Me.TextBoxTimeDateNow.Name = "TextBoxTimeDateNow"
        Me.TextBoxTimeDateNow.ReadOnly = True
        Me.TextBoxTimeDateNow.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxTimeDateNow.TabIndex = 434
        Me.TextBoxTimeDateNow.Text = "Time Date Now"
        '
        'TextBoxmessage0
        '
        Me.TextBoxmessage0.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage0.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage0.Location = New System.Drawing.Point(562, 101)
        Me.TextBoxmessage0.MaxLength = 32
        Me.TextBoxmessage0.Name = "TextBoxmessage0"
        Me.TextBoxmessage0.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxmessage0.TabIndex = 380
        '
        'TextBoxSensorError
        '
        Me.TextBoxSensorError.BackColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Me.TextBoxSensorError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSensorError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSensorError.ForeColor = System.Drawing.Color.Black
        Me.TextBoxSensorError.Location = New System.Drawing.Point(562, 290)
        Me.TextBoxSensorError.MaxLength = 32
        Me.TextBoxSensorError.Name = "TextBoxSensorError"
        Me.TextBoxSensorError.ReadOnly = True
        Me.TextBoxSensorError.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxSensorError.TabIndex = 432
        Me.TextBoxSensorError.Text = "Sensor Error"
        '
        'TextBoxmessage2
        '
        Me.TextBoxmessage2.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage2.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage2.Location = New System.Drawing.Point(562, 155)
        Me.TextBoxmessage2.MaxLength = 32
        Me.TextBoxmessage2.Name = "TextBoxmessage2"
        Me.TextBoxmessage2.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxmessage2.TabIndex = 385
        '
        'TextBoxmessage3
        '
        Me.TextBoxmessage3.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage3.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage3.Location = New System.Drawing.Point(562, 182)
        Me.TextBoxmessage3.MaxLength = 32
        Me.TextBoxmessage3.Name = "TextBoxmessage3"
        Me.TextBoxmessage3.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxmessage3.TabIndex = 387
        '
        'TextBoxmessage4
        '
        Me.TextBoxmessage4.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage4.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage4.Location = New System.Drawing.Point(562, 209)
        Me.TextBoxmessage4.MaxLength = 32
        Me.TextBoxmessage4.Name = "TextBoxmessage4"
        Me.TextBoxmessage4.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxmessage4.TabIndex = 389
        '
        'TextBoxmessage5
        '
        Me.TextBoxmessage5.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage5.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage5.Location = New System.Drawing.Point(562, 236)
        Me.TextBoxmessage5.MaxLength = 32
        Me.TextBoxmessage5.Name = "TextBoxmessage5"
        Me.TextBoxmessage5.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxmessage5.TabIndex = 391
        '
        'TextBoxmessage6
        '
        Me.TextBoxmessage6.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBoxmessage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxmessage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxmessage6.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxmessage6.Location = New System.Drawing.Point(562, 263)
        Me.TextBoxmessage6.MaxLength = 32
        Me.TextBoxmessage6.Name = "TextBoxmessage6"
        Me.TextBoxmessage6.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxmessage6.TabIndex = 393
        '
        'LabelMsgBHeader
        '
        Me.LabelMsgBHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMsgBHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgBHeader.Location = New System.Drawing.Point(413, 89)
        Me.LabelMsgBHeader.Name = "LabelMsgBHeader"
        Me.LabelMsgBHeader.Size = New System.Drawing.Size(75, 20)
        Me.LabelMsgBHeader.TabIndex = 501
        Me.LabelMsgBHeader.Text = "Msg B"
        Me.LabelMsgBHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMsgAHeader
        '
        Me.LabelMsgAHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMsgAHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMsgAHeader.Location = New System.Drawing.Point(350, 89)
        Me.LabelMsgAHeader.Name = "LabelMsgAHeader"
        Me.LabelMsgAHeader.Size = New System.Drawing.Size(70, 20)
        Me.LabelMsgAHeader.TabIndex = 500
        Me.LabelMsgAHeader.Text = "Msg A"
        Me.LabelMsgAHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxrelaymessage_off_A
        '
        Me.ComboBoxrelaymessage_off_A.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_off_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_off_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ComboBoxrelaymessage_off_A.FormattingEnabled = True
        Me.ComboBoxrelaymessage_off_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.ComboBoxrelaymessage_off_A.Location = New System.Drawing.Point(794, 365)
        Me.ComboBoxrelaymessage_off_A.Name = "ComboBoxrelaymessage_off_A"
        Me.ComboBoxrelaymessage_off_A.Size = New System.Drawing.Size(72, 21)
        Me.ComboBoxrelaymessage_off_A.TabIndex = 416
        '
        'ComboBoxrelaymessage_on_A
        '
        Me.ComboBoxrelaymessage_on_A.BackColor = System.Drawing.SystemColors.Menu
        Me.ComboBoxrelaymessage_on_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxrelaymessage_on_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ComboBoxrelaymessage_on_A.FormattingEnabled = True
        Me.ComboBoxrelaymessage_on_A.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "", ""})
        Me.ComboBoxrelaymessage_on_A.Location = New System.Drawing.Point(688, 365)
        Me.ComboBoxrelaymessage_on_A.Name = "ComboBoxrelaymessage_on_A"
        Me.ComboBoxrelaymessage_on_A.Size = New System.Drawing.Size(67, 21)
        Me.ComboBoxrelaymessage_on_A.TabIndex = 415
        '
        'labelMessage10Off
        '
        Me.labelMessage10Off.BackColor = System.Drawing.Color.Transparent
        Me.labelMessage10Off.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMessage10Off.ForeColor = System.Drawing.Color.Black
        Me.labelMessage10Off.Location = New System.Drawing.Point(791, 346)
        Me.labelMessage10Off.Name = "labelMessage10Off"
        Me.labelMessage10Off.Size = New System.Drawing.Size(85, 20)
        Me.labelMessage10Off.TabIndex = 414
        Me.labelMessage10Off.Text = "Off Msg No:"
        '
        'labelMessage10On
        '
        Me.labelMessage10On.BackColor = System.Drawing.Color.Transparent
        Me.labelMessage10On.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMessage10On.ForeColor = System.Drawing.Color.Black
        Me.labelMessage10On.Location = New System.Drawing.Point(685, 346)
        Me.labelMessage10On.Name = "labelMessage10On"
        Me.labelMessage10On.Size = New System.Drawing.Size(81, 20)
        Me.labelMessage10On.TabIndex = 413
        Me.labelMessage10On.Text = "On Msg No:"
        '
        'lblRelayMessage
        '
        Me.lblRelayMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblRelayMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRelayMessage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblRelayMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRelayMessage.Location = New System.Drawing.Point(562, 344)
        Me.lblRelayMessage.Name = "lblRelayMessage"
        Me.lblRelayMessage.Size = New System.Drawing.Size(362, 47)
        Me.lblRelayMessage.TabIndex = 497
        Me.lblRelayMessage.Text = "Relay Message"
        Me.lblRelayMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelNumberHeader
        '
        Me.LabelNumberHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumberHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumberHeader.Location = New System.Drawing.Point(517, 55)
        Me.LabelNumberHeader.Name = "LabelNumberHeader"
        Me.LabelNumberHeader.Size = New System.Drawing.Size(36, 20)
        Me.LabelNumberHeader.TabIndex = 381
        Me.LabelNumberHeader.Text = "No"
        Me.LabelNumberHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber2
        '
        Me.LabelNumber2.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber2.Location = New System.Drawing.Point(514, 128)
        Me.LabelNumber2.Name = "LabelNumber2"
        Me.LabelNumber2.Size = New System.Drawing.Size(30, 22)
        Me.LabelNumber2.TabIndex = 382
        Me.LabelNumber2.Text = "2"
        Me.LabelNumber2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumber1
        '
        Me.LabelNumber1.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber1.Location = New System.Drawing.Point(513, 101)
        Me.LabelNumber1.Name = "LabelNumber1"
        Me.LabelNumber1.Size = New System.Drawing.Size(30, 22)
        Me.LabelNumber1.TabIndex = 286
        Me.LabelNumber1.Text = "1"
        Me.LabelNumber1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumber0
        '
        Me.LabelNumber0.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber0.Location = New System.Drawing.Point(515, 74)
        Me.LabelNumber0.Name = "LabelNumber0"
        Me.LabelNumber0.Size = New System.Drawing.Size(28, 22)
        Me.LabelNumber0.TabIndex = 426
        Me.LabelNumber0.Text = "0"
        Me.LabelNumber0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumber3
        '
        Me.LabelNumber3.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber3.Location = New System.Drawing.Point(514, 155)
        Me.LabelNumber3.Name = "LabelNumber3"
        Me.LabelNumber3.Size = New System.Drawing.Size(30, 22)
        Me.LabelNumber3.TabIndex = 384
        Me.LabelNumber3.Text = "3"
        Me.LabelNumber3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumber10
        '
        Me.LabelNumber10.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber10.Location = New System.Drawing.Point(519, 317)
        Me.LabelNumber10.Name = "LabelNumber10"
        Me.LabelNumber10.Size = New System.Drawing.Size(26, 22)
        Me.LabelNumber10.TabIndex = 424
        Me.LabelNumber10.Text = "9"
        Me.LabelNumber10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumber4
        '
        Me.LabelNumber4.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber4.Location = New System.Drawing.Point(514, 182)
        Me.LabelNumber4.Name = "LabelNumber4"
        Me.LabelNumber4.Size = New System.Drawing.Size(30, 22)
        Me.LabelNumber4.TabIndex = 386
        Me.LabelNumber4.Text = "4"
        Me.LabelNumber4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelMessageHeader
        '
        Me.LabelMessageHeader.BackColor = System.Drawing.Color.Transparent
        Me.LabelMessageHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMessageHeader.Location = New System.Drawing.Point(555, 55)
        Me.LabelMessageHeader.Name = "LabelMessageHeader"
        Me.LabelMessageHeader.Size = New System.Drawing.Size(333, 20)
        Me.LabelMessageHeader.TabIndex = 421
        Me.LabelMessageHeader.Text = "Message"
        Me.LabelMessageHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNumber5
        '
        Me.LabelNumber5.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber5.Location = New System.Drawing.Point(515, 209)
        Me.LabelNumber5.Name = "LabelNumber5"
        Me.LabelNumber5.Size = New System.Drawing.Size(30, 22)
        Me.LabelNumber5.TabIndex = 388
        Me.LabelNumber5.Text = "5"
        Me.LabelNumber5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumber6
        '
        Me.LabelNumber6.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber6.Location = New System.Drawing.Point(514, 236)
        Me.LabelNumber6.Name = "LabelNumber6"
        Me.LabelNumber6.Size = New System.Drawing.Size(30, 22)
        Me.LabelNumber6.TabIndex = 390
        Me.LabelNumber6.Text = "6"
        Me.LabelNumber6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumber11
        '
        Me.LabelNumber11.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber11.Location = New System.Drawing.Point(527, 344)
        Me.LabelNumber11.Name = "LabelNumber11"
        Me.LabelNumber11.Size = New System.Drawing.Size(28, 47)
        Me.LabelNumber11.TabIndex = 410
        Me.LabelNumber11.Text = "10"
        Me.LabelNumber11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelNumber7
        '
        Me.LabelNumber7.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber7.Location = New System.Drawing.Point(514, 263)
        Me.LabelNumber7.Name = "LabelNumber7"
        Me.LabelNumber7.Size = New System.Drawing.Size(30, 22)
        Me.LabelNumber7.TabIndex = 392
        Me.LabelNumber7.Text = "7"
        Me.LabelNumber7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNumber8
        '
        Me.LabelNumber8.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNumber8.Location = New System.Drawing.Point(531, 290)
        Me.LabelNumber8.Name = "LabelNumber8"
        Me.LabelNumber8.Size = New System.Drawing.Size(14, 22)
        Me.LabelNumber8.TabIndex = 276
        Me.LabelNumber8.Text = "8"
        Me.LabelNumber8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Display
        '
        Me.Display.BackColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Me.Display.Controls.Add(Me.PanelProfile)
        Me.Display.Location = New System.Drawing.Point(4, 25)
        Me.Display.Name = "Display"
        Me.Display.Padding = New System.Windows.Forms.Padding(3)
        Me.Display.Size = New System.Drawing.Size(943, 455)
        Me.Display.TabIndex = 1
        Me.Display.Text = "Basic Display Options"
        '
        'PanelProfile
        '
        Me.PanelProfile.BackColor = System.Drawing.Color.FromArgb(167, 205, 248)
        Me.PanelProfile.Controls.Add(Me.Panel7)
        Me.PanelProfile.Controls.Add(Me.Panel10)
        Me.PanelProfile.Controls.Add(Me.Panel2)
        Me.PanelProfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.PanelProfile.Location = New System.Drawing.Point(3, 5)
        Me.PanelProfile.Name = "PanelProfile"
        Me.PanelProfile.Size = New System.Drawing.Size(934, 433)
        Me.PanelProfile.TabIndex = 326
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.LightCyan
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.DisplayDT)
        Me.Panel7.Controls.Add(Me.DisplayDP)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.DisplayRH)
        Me.Panel7.Controls.Add(Me.DisplayT)
        Me.Panel7.Location = New System.Drawing.Point(17, 12)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(890, 62)
        Me.Panel7.TabIndex = 437
        '
        'DisplayDT
        '
        Me.DisplayDT.AutoSize = True
        Me.DisplayDT.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayDT.Location = New System.Drawing.Point(674, 19)
        Me.DisplayDT.Name = "DisplayDT"
        Me.DisplayDT.Size = New System.Drawing.Size(149, 22)
        Me.DisplayDT.TabIndex = 430
        Me.DisplayDT.Text = "Delta Temperature"
        Me.DisplayDT.UseVisualStyleBackColor = True
        '
        'DisplayDP
        '
        Me.DisplayDP.AutoSize = True
        Me.DisplayDP.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayDP.Location = New System.Drawing.Point(540, 19)
        Me.DisplayDP.Name = "DisplayDP"
        Me.DisplayDP.Size = New System.Drawing.Size(128, 22)
        Me.DisplayDP.TabIndex = 429
        Me.DisplayDP.Text = "Dew Point (dw)"
        Me.DisplayDP.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(2, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(217, 25)
        Me.Label4.TabIndex = 428
        Me.Label4.Text = "Display Process Variables :" & vbCrLf
        '
        'DisplayRH
        '
        Me.DisplayRH.AutoSize = True
        Me.DisplayRH.Checked = True
        Me.DisplayRH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DisplayRH.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayRH.Location = New System.Drawing.Point(238, 19)
        Me.DisplayRH.Name = "DisplayRH"
        Me.DisplayRH.Size = New System.Drawing.Size(117, 22)
        Me.DisplayRH.TabIndex = 397
        Me.DisplayRH.Text = "Humidity (Rh)"
        Me.DisplayRH.UseVisualStyleBackColor = True
        '
        'DisplayT
        '
        Me.DisplayT.AutoSize = True
        Me.DisplayT.Checked = True
        Me.DisplayT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DisplayT.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayT.Location = New System.Drawing.Point(379, 19)
        Me.DisplayT.Name = "DisplayT"
        Me.DisplayT.Size = New System.Drawing.Size(142, 22)
        Me.DisplayT.TabIndex = 398
        Me.DisplayT.Text = "Temperature (Ta)"
        Me.DisplayT.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.LightCyan
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label2)
        Me.Panel10.Controls.Add(Me.Panel1)
        Me.Panel10.Location = New System.Drawing.Point(17, 80)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(890, 62)
        Me.Panel10.TabIndex = 435
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(218, 20)
        Me.Label2.TabIndex = 261
        Me.Label2.Text = "Display Temperature Units :" & vbCrLf
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton_degF)
        Me.Panel1.Controls.Add(Me.RadioButton_degC)
        Me.Panel1.Location = New System.Drawing.Point(225, 11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(301, 46)
        Me.Panel1.TabIndex = 262
        '
        'RadioButton_degF
        '
        Me.RadioButton_degF.AutoSize = True
        Me.RadioButton_degF.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.RadioButton_degF.Location = New System.Drawing.Point(154, 12)
        Me.RadioButton_degF.Name = "RadioButton_degF"
        Me.RadioButton_degF.Size = New System.Drawing.Size(41, 22)
        Me.RadioButton_degF.TabIndex = 263
        Me.RadioButton_degF.TabStop = True
        Me.RadioButton_degF.Text = "°F"
        Me.RadioButton_degF.UseVisualStyleBackColor = True
        '
        'RadioButton_degC
        '
        Me.RadioButton_degC.AutoSize = True
        Me.RadioButton_degC.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.RadioButton_degC.Location = New System.Drawing.Point(13, 12)
        Me.RadioButton_degC.Name = "RadioButton_degC"
        Me.RadioButton_degC.Size = New System.Drawing.Size(43, 22)
        Me.RadioButton_degC.TabIndex = 262
        Me.RadioButton_degC.TabStop = True
        Me.RadioButton_degC.Text = "°C"
        Me.RadioButton_degC.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightCyan
    End Sub

End Class
