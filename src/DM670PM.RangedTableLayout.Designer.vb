Partial Class DM670PM
    Inherits System.Windows.Forms.Form

    ' Advanced display options tab (messages and range table, laid out as in DM650LP), LED options and display options (as in DM650PM).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TextBoxmessage0)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage1)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage2)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage3)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage4)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage5)
        Me.TabPage1.Controls.Add(Me.TextBoxmessage6)
        Me.TabPage1.Controls.Add(Me.LabelNumberHeader)
        Me.TabPage1.Controls.Add(Me.LabelNumber0)
        Me.TabPage1.Controls.Add(Me.LabelNumber1)
        Me.TabPage1.Controls.Add(Me.LabelNumber2)
        Me.TabPage1.Controls.Add(Me.LabelNumber3)
        Me.TabPage1.Controls.Add(Me.LabelNumber4)
        Me.TabPage1.Controls.Add(Me.LabelNumber5)
        Me.TabPage1.Controls.Add(Me.LabelNumber6)
        Me.TabPage1.Controls.Add(Me.LabelNumber7)
        Me.TabPage1.Controls.Add(Me.LabelNumber8)
        Me.TabPage1.Controls.Add(Me.LabelNumber9)
        Me.TabPage1.Controls.Add(Me.LabelNumber10)
        Me.TabPage1.Controls.Add(Me.LabelNumber11)
        Me.TabPage1.Controls.Add(Me.LabelMessageHeader)
        Me.TabPage1.Controls.Add(Me.TextBoxSensorError)
        Me.TabPage1.Controls.Add(Me.TextBoxMsgDisplay)
        Me.TabPage1.Controls.Add(Me.TextBoxTimeDateNow)
        Me.TabPage1.Controls.Add(Me.lblRelayMessage)
        Me.TabPage1.Controls.Add(Me.lblRelayBMessage)
        Me.TabPage1.Controls.Add(Me.ComboBoxrelaymessage_on_A)
        Me.TabPage1.Controls.Add(Me.ComboBoxrelaymessage_off_A)
        Me.TabPage1.Controls.Add(Me.ComboBoxrelaymessage_on_B)
        Me.TabPage1.Controls.Add(Me.ComboBoxrelaymessage_off_B)
        Me.TabPage1.Controls.Add(Me.labelMessage11On)
        Me.TabPage1.Controls.Add(Me.labelMessage11Off)
        Me.TabPage1.Controls.Add(Me.labelMessage12On)
        Me.TabPage1.Controls.Add(Me.labelMessage12Off)
        Me.TabPage1.Controls.Add(Me.LabelDisplayMenu)
        Me.TabPage1.Controls.Add(Me.AdvancedModeCheckBox)
        Me.TabPage1.Controls.Add(Me.LabelRangeHeader)
        Me.TabPage1.Controls.Add(Me.LabelAlertHeader)
        Me.TabPage1.Controls.Add(Me.LabelMsgAHeader)
        Me.TabPage1.Controls.Add(Me.LabelMsgBHeader)
        Me.TabPage1.Controls.Add(Me.AlertMessageCheckBox)
        Me.TabPage1.Controls.Add(Me.ResetRangesButton)
        Me.TabPage1.Controls.Add(Me.Panel16)
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(942, 460)
        Me.TabPage1.Text = "Advanced Display Options"
        '
        'AlertMessageCheckBox
        '
        Me.AlertMessageCheckBox.AutoSize = True
        Me.AlertMessageCheckBox.Location = New System.Drawing.Point(522, 402)
        Me.AlertMessageCheckBox.Name = "AlertMessageCheckBox"
        Me.AlertMessageCheckBox.Size = New System.Drawing.Size(339, 22)
        Me.AlertMessageCheckBox.Text = "Msg B displays Alert Status when in Alert Status"
        '
        'ResetRangesButton
        '
        Me.ResetRangesButton.Location = New System.Drawing.Point(406, 408)
        Me.ResetRangesButton.Name = "ResetRangesButton"
        Me.ResetRangesButton.Size = New System.Drawing.Size(62, 23)
        Me.ResetRangesButton.Text = "Reset"
        '
        'Panel16
        '
        Me.Panel16.Location = New System.Drawing.Point(21, 89)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(453, 313)
        '
        'RangedTablePanel
        '
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgB7, 5, 7)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgB6, 5, 6)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgB5, 5, 5)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgB4, 5, 4)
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
        Me.RangedTablePanel.Controls.Add(Me.lblRange1, 1, 1)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA7, 4, 7)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA6, 4, 6)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA5, 4, 5)
        Me.RangedTablePanel.Controls.Add(Me.ComboBoxMsgA4, 4, 4)
        Me.RangedTablePanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.RangedTablePanel.ColumnCount = 6
        Me.RangedTablePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RangedTablePanel.Name = "RangedTablePanel"
        Me.RangedTablePanel.RowCount = 8
        '
        'ComboBoxMsgB7
        '
        Me.ComboBoxMsgB7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB7.Name = "ComboBoxMsgB7"
        Me.ComboBoxMsgB7.Size = New System.Drawing.Size(62, 24)
        '
        'ComboBoxMsgB6
        '
        Me.ComboBoxMsgB6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB6.Name = "ComboBoxMsgB6"
        Me.ComboBoxMsgB6.Size = New System.Drawing.Size(62, 24)
        '
        'ComboBoxMsgB5
        '
        Me.ComboBoxMsgB5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB5.Name = "ComboBoxMsgB5"
        Me.ComboBoxMsgB5.Size = New System.Drawing.Size(62, 24)
        '
        'ComboBoxMsgB4
        '
        Me.ComboBoxMsgB4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB4.Name = "ComboBoxMsgB4"
        Me.ComboBoxMsgB4.Size = New System.Drawing.Size(62, 24)
        '
        'ComboBoxMsgB3
        '
        Me.ComboBoxMsgB3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB3.Name = "ComboBoxMsgB3"
        Me.ComboBoxMsgB3.Size = New System.Drawing.Size(62, 24)
        '
        'ComboBoxMsgA3
        '
        Me.ComboBoxMsgA3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA3.Name = "ComboBoxMsgA3"
        Me.ComboBoxMsgA3.Size = New System.Drawing.Size(58, 24)
        '
        'ComboBoxMsgB2
        '
        Me.ComboBoxMsgB2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB2.Name = "ComboBoxMsgB2"
        Me.ComboBoxMsgB2.Size = New System.Drawing.Size(62, 24)
        '
        'ComboBoxMsgA2
        '
        Me.ComboBoxMsgA2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA2.Name = "ComboBoxMsgA2"
        Me.ComboBoxMsgA2.Size = New System.Drawing.Size(58, 24)
        '
        'ComboBoxMsgA1
        '
        Me.ComboBoxMsgA1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA1.Name = "ComboBoxMsgA1"
        Me.ComboBoxMsgA1.Size = New System.Drawing.Size(58, 24)
        '
        'CheckBoxAlert7
        '
        Me.CheckBoxAlert7.AutoSize = True
        Me.CheckBoxAlert7.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert7.Name = "CheckBoxAlert7"
        Me.CheckBoxAlert7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxAlert6
        '
        Me.CheckBoxAlert6.AutoSize = True
        Me.CheckBoxAlert6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert6.Name = "CheckBoxAlert6"
        Me.CheckBoxAlert6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxAlert5
        '
        Me.CheckBoxAlert5.AutoSize = True
        Me.CheckBoxAlert5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert5.Name = "CheckBoxAlert5"
        Me.CheckBoxAlert5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxAlert4
        '
        Me.CheckBoxAlert4.AutoSize = True
        Me.CheckBoxAlert4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert4.Name = "CheckBoxAlert4"
        Me.CheckBoxAlert4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxAlert3
        '
        Me.CheckBoxAlert3.AutoSize = True
        Me.CheckBoxAlert3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert3.Name = "CheckBoxAlert3"
        Me.CheckBoxAlert3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxAlert2
        '
        Me.CheckBoxAlert2.AutoSize = True
        Me.CheckBoxAlert2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert2.Name = "CheckBoxAlert2"
        Me.CheckBoxAlert2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxMsgA0
        '
        Me.ComboBoxMsgA0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA0.Name = "ComboBoxMsgA0"
        Me.ComboBoxMsgA0.Size = New System.Drawing.Size(58, 24)
        '
        'LabelCopyRange5
        '
        Me.LabelCopyRange5.Name = "LabelCopyRange5"
        Me.LabelCopyRange5.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange5.Text = "0.000"
        Me.LabelCopyRange5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange4
        '
        Me.LabelCopyRange4.Name = "LabelCopyRange4"
        Me.LabelCopyRange4.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange4.Text = "0.000"
        Me.LabelCopyRange4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange3
        '
        Me.LabelCopyRange3.Name = "LabelCopyRange3"
        Me.LabelCopyRange3.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange3.Text = "0.000"
        Me.LabelCopyRange3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange2
        '
        Me.LabelCopyRange2.Name = "LabelCopyRange2"
        Me.LabelCopyRange2.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange2.Text = "0.000"
        Me.LabelCopyRange2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange1
        '
        Me.LabelCopyRange1.Name = "LabelCopyRange1"
        Me.LabelCopyRange1.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange1.Text = "0.000"
        Me.LabelCopyRange1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCopyRange0
        '
        Me.LabelCopyRange0.Name = "LabelCopyRange0"
        Me.LabelCopyRange0.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange0.Text = "0.000"
        Me.LabelCopyRange0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDownRange7
        '
        Me.NumericUpDownRange7.DecimalPlaces = 1
        Me.NumericUpDownRange7.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange7.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.NumericUpDownRange7.Name = "NumericUpDownRange7"
        Me.NumericUpDownRange7.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumericUpDownRange6
        '
        Me.NumericUpDownRange6.DecimalPlaces = 1
        Me.NumericUpDownRange6.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange6.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.NumericUpDownRange6.Name = "NumericUpDownRange6"
        Me.NumericUpDownRange6.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange6.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'NumericUpDownRange5
        '
        Me.NumericUpDownRange5.DecimalPlaces = 1
        Me.NumericUpDownRange5.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange5.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.NumericUpDownRange5.Name = "NumericUpDownRange5"
        Me.NumericUpDownRange5.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange5.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'NumericUpDownRange4
        '
        Me.NumericUpDownRange4.DecimalPlaces = 1
        Me.NumericUpDownRange4.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange4.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.NumericUpDownRange4.Name = "NumericUpDownRange4"
        Me.NumericUpDownRange4.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange4.Value = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        '
        'NumericUpDownRange3
        '
        Me.NumericUpDownRange3.DecimalPlaces = 1
        Me.NumericUpDownRange3.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange3.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.NumericUpDownRange3.Name = "NumericUpDownRange3"
        Me.NumericUpDownRange3.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange3.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'NumericUpDownRange2
        '
        Me.NumericUpDownRange2.DecimalPlaces = 1
        Me.NumericUpDownRange2.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange2.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.NumericUpDownRange2.Name = "NumericUpDownRange2"
        Me.NumericUpDownRange2.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange2.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'NumericUpDownRange1
        '
        Me.NumericUpDownRange1.DecimalPlaces = 1
        Me.NumericUpDownRange1.Maximum = New Decimal(New Integer() {900000, 0, 0, 0})
        Me.NumericUpDownRange1.Minimum = New Decimal(New Integer() {900000, 0, 0, -2147483648})
        Me.NumericUpDownRange1.Name = "NumericUpDownRange1"
        Me.NumericUpDownRange1.Size = New System.Drawing.Size(93, 24)
        Me.NumericUpDownRange1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownRange1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lblRange7
        '
        Me.lblRange7.Name = "lblRange7"
        Me.lblRange7.Size = New System.Drawing.Size(21, 22)
        Me.lblRange7.Text = ">"
        Me.lblRange7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange5
        '
        Me.lblRange5.Name = "lblRange5"
        Me.lblRange5.Size = New System.Drawing.Size(21, 22)
        Me.lblRange5.Text = "to"
        Me.lblRange5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange4
        '
        Me.lblRange4.Name = "lblRange4"
        Me.lblRange4.Size = New System.Drawing.Size(21, 22)
        Me.lblRange4.Text = "to"
        Me.lblRange4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange3
        '
        Me.lblRange3.Name = "lblRange3"
        Me.lblRange3.Size = New System.Drawing.Size(21, 22)
        Me.lblRange3.Text = "to"
        Me.lblRange3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange2
        '
        Me.lblRange2.Name = "lblRange2"
        Me.lblRange2.Size = New System.Drawing.Size(21, 22)
        Me.lblRange2.Text = "to"
        Me.lblRange2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange0
        '
        Me.lblRange0.Name = "lblRange0"
        Me.lblRange0.Size = New System.Drawing.Size(21, 22)
        Me.lblRange0.Text = "<"
        Me.lblRange0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange1
        '
        Me.lblRange1.Name = "lblRange1"
        Me.lblRange1.Size = New System.Drawing.Size(21, 22)
        Me.lblRange1.Text = "to"
        Me.lblRange1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxMsgA7
        '
        Me.ComboBoxMsgA7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA7.Name = "ComboBoxMsgA7"
        Me.ComboBoxMsgA7.Size = New System.Drawing.Size(58, 24)
        '
        'ComboBoxMsgA6
        '
        Me.ComboBoxMsgA6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA6.Name = "ComboBoxMsgA6"
        Me.ComboBoxMsgA6.Size = New System.Drawing.Size(58, 24)
        '
        'ComboBoxMsgA5
        '
        Me.ComboBoxMsgA5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA5.Name = "ComboBoxMsgA5"
        Me.ComboBoxMsgA5.Size = New System.Drawing.Size(58, 24)
        '
        'ComboBoxMsgA4
        '
        Me.ComboBoxMsgA4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA4.Name = "ComboBoxMsgA4"
        Me.ComboBoxMsgA4.Size = New System.Drawing.Size(58, 24)
        Me.Panel16.Controls.Add(Me.RangedTablePanel)
        '
        'PanelLedOptions
        '
        Me.PanelLedOptions.Controls.Add(Me.Label39)
        Me.PanelLedOptions.Controls.Add(Me.TripAlert)
        Me.PanelLedOptions.Location = New System.Drawing.Point(21, 308)
        Me.PanelLedOptions.Name = "PanelLedOptions"
        Me.PanelLedOptions.Size = New System.Drawing.Size(890, 55)
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(14, 17)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(178, 25)
        Me.Label39.Text = " Alert LED  Flash Option"
        '
        'TripAlert
        '
        Me.TripAlert.AutoSize = True
        Me.TripAlert.Location = New System.Drawing.Point(245, 16)
        Me.TripAlert.Name = "TripAlert"
        Me.TripAlert.Size = New System.Drawing.Size(98, 22)
        Me.TripAlert.Text = "Relay (On)"
        '
        'temperatureunits
        '
        Me.temperatureunits.DropDownStyle = ComboBoxStyle.DropDownList
        Me.temperatureunits.Items.AddRange(New Object() {"deg C", "deg F"})
        Me.temperatureunits.Location = New Point(688, 68)
        Me.temperatureunits.Name = "temperatureunits"
        Me.temperatureunits.Size = New Size(101, 26)
        '
        'DisplayVariables
        '
        Me.DisplayVariables.DropDownStyle = ComboBoxStyle.DropDownList
        Me.DisplayVariables.Items.AddRange(New Object() {"Pressure", "Pressure + Units", "Pressure + Units + Temperature "})
        Me.DisplayVariables.Location = New Point(145, 68)
        Me.DisplayVariables.Name = "DisplayVariables"
        Me.DisplayVariables.Size = New Size(316, 26)
        '
        'cboUpdateRate
        '
        Me.cboUpdateRate.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cboUpdateRate.Items.AddRange(New Object() {"5 Second", "1 Second"})
        Me.cboUpdateRate.Location = New Point(146, 34)
        Me.cboUpdateRate.Name = "cboUpdateRate"
        Me.cboUpdateRate.Size = New Size(120, 26)
        '
        'Label87
        '
        Me.Label87.Location = New Point(541, 71)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New Size(141, 25)
        Me.Label87.Text = "Temperature Units :"
        '
        'Label7
        '
        Me.Label7.Location = New Point(1, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New Size(181, 25)
        Me.Label7.Text = "Display Options :"
        '
        'Label21
        '
        Me.Label21.Location = New Point(36, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New Size(100, 25)
        Me.Label21.Text = "Update Rate :"
        '
        'Label23
        '
        Me.Label23.Location = New Point(58, 71)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New Size(80, 25)
        Me.Label23.Text = "Variables :"
    End Sub

End Class
