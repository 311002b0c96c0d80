Partial Class DM650VI
    Inherits System.Windows.Forms.Form

    ' Advanced messages: range table and the message boxes beside it, laid out as in DM650LP.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'AlertMessageCheckBox
        '
        Me.AlertMessageCheckBox.AutoSize = True
        Me.AlertMessageCheckBox.Location = New System.Drawing.Point(522, 402)
        Me.AlertMessageCheckBox.Name = "AlertMessageCheckBox"
        Me.AlertMessageCheckBox.Size = New System.Drawing.Size(339, 22)
        Me.AlertMessageCheckBox.Text = "Msg B displays Alert Status when in Alert Status"
        '
        'TextBoxPV_units_message
        '
        Me.TextBoxPV_units_message.Location = New System.Drawing.Point(523, 270)
        Me.TextBoxPV_units_message.MaxLength = 32
        Me.TextBoxPV_units_message.Name = "TextBoxPV_units_message"
        Me.TextBoxPV_units_message.ReadOnly = True
        Me.TextBoxPV_units_message.Size = New System.Drawing.Size(401, 22)
        Me.TextBoxPV_units_message.Text = "PV units"
        '
        'LabelNumber12
        '
        Me.LabelNumber12.Location = New System.Drawing.Point(492, 345)
        Me.LabelNumber12.Name = "LabelNumber12"
        Me.LabelNumber12.Size = New System.Drawing.Size(30, 51)
        Me.LabelNumber12.Text = "12"
        Me.LabelNumber12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxSignalError
        '
        Me.TextBoxSignalError.Location = New System.Drawing.Point(523, 245)
        Me.TextBoxSignalError.MaxLength = 32
        Me.TextBoxSignalError.Name = "TextBoxSignalError"
        Me.TextBoxSignalError.ReadOnly = True
        Me.TextBoxSignalError.Size = New System.Drawing.Size(401, 22)
        Me.TextBoxSignalError.Text = "Signal Error"
        '
        'AdvancedModeCheckBox
        '
        Me.AdvancedModeCheckBox.AutoSize = True
        Me.AdvancedModeCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AdvancedModeCheckBox.Location = New System.Drawing.Point(6, 6)
        Me.AdvancedModeCheckBox.Name = "AdvancedModeCheckBox"
        Me.AdvancedModeCheckBox.Size = New System.Drawing.Size(308, 24)
        Me.AdvancedModeCheckBox.Text = "Enable Advanced Messaging Mode"
        '
        'LabelDisplayMenu
        '
        Me.LabelDisplayMenu.Location = New System.Drawing.Point(18, 42)
        Me.LabelDisplayMenu.Name = "LabelDisplayMenu"
        Me.LabelDisplayMenu.Size = New System.Drawing.Size(450, 20)
        Me.LabelDisplayMenu.Text = "Display Menu (MsgA MsgB Displayed Alternatively)"
        '
        'ResetRangesButton
        '
        Me.ResetRangesButton.Location = New System.Drawing.Point(406, 408)
        Me.ResetRangesButton.Name = "ResetRangesButton"
        Me.ResetRangesButton.Size = New System.Drawing.Size(62, 23)
        Me.ResetRangesButton.Text = "Reset"
        '
        'lblRelayMessage
        '
        Me.lblRelayMessage.Location = New System.Drawing.Point(523, 345)
        Me.lblRelayMessage.Name = "lblRelayMessage"
        Me.lblRelayMessage.Size = New System.Drawing.Size(401, 51)
        Me.lblRelayMessage.Text = "Relay Message"
        Me.lblRelayMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxMsgDisplay
        '
        Me.TextBoxMsgDisplay.Location = New System.Drawing.Point(555, 51)
        Me.TextBoxMsgDisplay.MaxLength = 32
        Me.TextBoxMsgDisplay.Name = "TextBoxMsgDisplay"
        Me.TextBoxMsgDisplay.ReadOnly = True
        Me.TextBoxMsgDisplay.Size = New System.Drawing.Size(362, 22)
        Me.TextBoxMsgDisplay.Text = "Message Not Displayed"
        '
        'Panel12
        '
        Me.Panel12.Location = New System.Drawing.Point(21, 89)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(453, 313)
        '
        'RangedTablePanel
        '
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
        Me.RangedTablePanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.RangedTablePanel.ColumnCount = 6
        Me.RangedTablePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RangedTablePanel.Name = "RangedTablePanel"
        Me.RangedTablePanel.RowCount = 8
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
        'ComboBoxMsgB7
        '
        Me.ComboBoxMsgB7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB7.Name = "ComboBoxMsgB7"
        Me.ComboBoxMsgB7.Size = New System.Drawing.Size(62, 24)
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
        'ComboBoxMsgB6
        '
        Me.ComboBoxMsgB6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB6.Name = "ComboBoxMsgB6"
        Me.ComboBoxMsgB6.Size = New System.Drawing.Size(62, 24)
        '
        'ComboBoxMsgA6
        '
        Me.ComboBoxMsgA6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA6.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA6.Name = "ComboBoxMsgA6"
        Me.ComboBoxMsgA6.Size = New System.Drawing.Size(58, 24)
        '
        'ComboBoxMsgB5
        '
        Me.ComboBoxMsgB5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB5.Name = "ComboBoxMsgB5"
        Me.ComboBoxMsgB5.Size = New System.Drawing.Size(62, 24)
        '
        'ComboBoxMsgA5
        '
        Me.ComboBoxMsgA5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA5.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA5.Name = "ComboBoxMsgA5"
        Me.ComboBoxMsgA5.Size = New System.Drawing.Size(58, 24)
        '
        'ComboBoxMsgB4
        '
        Me.ComboBoxMsgB4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB4.Name = "ComboBoxMsgB4"
        Me.ComboBoxMsgB4.Size = New System.Drawing.Size(62, 24)
        '
        'ComboBoxMsgA4
        '
        Me.ComboBoxMsgA4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgA4.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgA4.Name = "ComboBoxMsgA4"
        Me.ComboBoxMsgA4.Size = New System.Drawing.Size(58, 24)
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
        'CheckBoxAlert0
        '
        Me.CheckBoxAlert0.AutoSize = True
        Me.CheckBoxAlert0.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert0.Name = "CheckBoxAlert0"
        Me.CheckBoxAlert0.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBoxAlert1
        '
        Me.CheckBoxAlert1.AutoSize = True
        Me.CheckBoxAlert1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBoxAlert1.Name = "CheckBoxAlert1"
        Me.CheckBoxAlert1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxAlert1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRange6
        '
        Me.lblRange6.Name = "lblRange6"
        Me.lblRange6.Size = New System.Drawing.Size(21, 22)
        Me.lblRange6.Text = "to"
        Me.lblRange6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxMsgB1
        '
        Me.ComboBoxMsgB1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB1.Name = "ComboBoxMsgB1"
        Me.ComboBoxMsgB1.Size = New System.Drawing.Size(62, 24)
        '
        'ComboBoxMsgB0
        '
        Me.ComboBoxMsgB0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMsgB0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBoxMsgB0.MaxLength = 1000
        Me.ComboBoxMsgB0.Name = "ComboBoxMsgB0"
        Me.ComboBoxMsgB0.Size = New System.Drawing.Size(62, 24)
        '
        'LabelCopyRange6
        '
        Me.LabelCopyRange6.Name = "LabelCopyRange6"
        Me.LabelCopyRange6.Size = New System.Drawing.Size(94, 24)
        Me.LabelCopyRange6.Text = "0.000"
        Me.LabelCopyRange6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Panel12.Controls.Add(Me.RangedTablePanel)
    End Sub

End Class
