Partial Class DM650PM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM650PM))
        Me.PanelAndroidPasskey.Controls.Add(Me.NumericUpDownPassword2)
        Me.PanelAndroidPasskey.Controls.Add(Me.NumericUpDownPassword1)
        Me.PanelAndroidPasskey.Controls.Add(Me.Label29)
        Me.PanelAndroidPasskey.Controls.Add(Me.Label44)
        Me.PanelAndroidPasskey.Location = New System.Drawing.Point(14, 114)
        Me.PanelAndroidPasskey.Name = "PanelAndroidPasskey"
        Me.PanelAndroidPasskey.Size = New System.Drawing.Size(915, 92)
        Me.PanelAndroidPasskey.TabIndex = 423
        '
        'SetPassKeyButton
        '
        Me.SetPassKeyButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetPassKeyButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPassKeyButton.Location = New System.Drawing.Point(743, 16)
        Me.SetPassKeyButton.Name = "SetPassKeyButton"
        Me.SetPassKeyButton.Size = New System.Drawing.Size(113, 59)
        Me.SetPassKeyButton.TabIndex = 420
        Me.SetPassKeyButton.Text = "Set Passkey"
        Me.SetPassKeyButton.UseVisualStyleBackColor = False
        '
        'ReadID
        '
        Me.ReadID.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadID.Location = New System.Drawing.Point(621, 16)
        Me.ReadID.Name = "ReadID"
        Me.ReadID.Size = New System.Drawing.Size(113, 59)
        Me.ReadID.TabIndex = 419
        Me.ReadID.Text = "Read Passkey"
        Me.ReadID.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(418, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(192, 27)
        Me.Label23.TabIndex = 418
        Me.Label23.Text = "(0-0-0-0) will Disable Passkey"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDownPassword4
        '
        Me.NumericUpDownPassword4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownPassword4.Location = New System.Drawing.Point(555, 43)
        Me.NumericUpDownPassword4.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDownPassword4.Name = "NumericUpDownPassword4"
        Me.NumericUpDownPassword4.Size = New System.Drawing.Size(32, 29)
        Me.NumericUpDownPassword4.TabIndex = 417
        '
        'NumericUpDownPassword3
        '
        Me.NumericUpDownPassword3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownPassword3.Location = New System.Drawing.Point(517, 43)
        Me.NumericUpDownPassword3.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDownPassword3.Name = "NumericUpDownPassword3"
        Me.NumericUpDownPassword3.Size = New System.Drawing.Size(32, 29)
        Me.NumericUpDownPassword3.TabIndex = 416
        '
        'NumericUpDownPassword2
        '
        Me.NumericUpDownPassword2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownPassword2.Location = New System.Drawing.Point(479, 43)
        Me.NumericUpDownPassword2.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDownPassword2.Name = "NumericUpDownPassword2"
        Me.NumericUpDownPassword2.Size = New System.Drawing.Size(32, 29)
        Me.NumericUpDownPassword2.TabIndex = 415
        '
        'NumericUpDownPassword1
        '
        Me.NumericUpDownPassword1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDownPassword1.Location = New System.Drawing.Point(441, 43)
        Me.NumericUpDownPassword1.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NumericUpDownPassword1.Name = "NumericUpDownPassword1"
        Me.NumericUpDownPassword1.Size = New System.Drawing.Size(32, 29)
        Me.NumericUpDownPassword1.TabIndex = 201
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(3, 2)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(172, 24)
        Me.Label29.TabIndex = 414
        Me.Label29.Text = "Android Passkey:"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(303, 49)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(132, 22)
        Me.Label44.TabIndex = 412
        Me.Label44.Text = "4 Number Key:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PanelTagContact
        '
        Me.PanelTagContact.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.PanelTagContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTagContact.Controls.Add(Me.SetTagContactButton)
        Me.PanelTagContact.Controls.Add(Me.ReadTagButton)
        Me.PanelTagContact.Controls.Add(Me.Tag_No)
        Me.PanelTagContact.Controls.Add(Me.Contact)
        Me.PanelTagContact.Controls.Add(Me.Label33)
        Me.PanelTagContact.Controls.Add(Me.Label34)
        Me.PanelTagContact.Controls.Add(Me.Label40)
        Me.PanelTagContact.Location = New System.Drawing.Point(14, 6)
        Me.PanelTagContact.Name = "PanelTagContact"
        Me.PanelTagContact.Size = New System.Drawing.Size(915, 101)
        Me.PanelTagContact.TabIndex = 422
        '
        'SetTagContactButton
        '
        Me.SetTagContactButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SetTagContactButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetTagContactButton.Location = New System.Drawing.Point(743, 26)
        Me.SetTagContactButton.Name = "SetTagContactButton"
        Me.SetTagContactButton.Size = New System.Drawing.Size(113, 59)
        Me.SetTagContactButton.TabIndex = 420
        Me.SetTagContactButton.Text = "Set Tag And Contact"
        Me.SetTagContactButton.UseVisualStyleBackColor = False
        '
        'ReadTagButton
        '
        Me.ReadTagButton.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadTagButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadTagButton.Location = New System.Drawing.Point(621, 26)
        Me.ReadTagButton.Name = "ReadTagButton"
        Me.ReadTagButton.Size = New System.Drawing.Size(113, 59)
        Me.ReadTagButton.TabIndex = 419
        Me.ReadTagButton.Text = "Read Tag And Contact"
        Me.ReadTagButton.UseVisualStyleBackColor = False
        '
        'Tag_No
        '
        Me.Tag_No.BackColor = System.Drawing.Color.AliceBlue
        Me.Tag_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tag_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tag_No.ForeColor = System.Drawing.Color.Blue
        Me.Tag_No.Location = New System.Drawing.Point(244, 26)
        Me.Tag_No.MaxLength = 24
        Me.Tag_No.Name = "Tag_No"
        Me.Tag_No.Size = New System.Drawing.Size(357, 22)
        Me.Tag_No.TabIndex = 417
        Me.Tag_No.Text = "Click ""Read"" to download"
        Me.Tag_No.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Contact
        '
        Me.Contact.BackColor = System.Drawing.Color.AliceBlue
        Me.Contact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact.ForeColor = System.Drawing.Color.Blue
        Me.Contact.Location = New System.Drawing.Point(244, 63)
        Me.Contact.MaxLength = 24
        Me.Contact.Name = "Contact"
        Me.Contact.Size = New System.Drawing.Size(357, 22)
        Me.Contact.TabIndex = 418
        Me.Contact.Text = "Click ""Read"" to download"
        Me.Contact.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(146, 25)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(78, 20)
        Me.Label33.TabIndex = 415
        Me.Label33.Text = "Tag:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(146, 62)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(78, 20)
        Me.Label34.TabIndex = 416
        Me.Label34.Text = "Contact:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(3, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(148, 24)
        Me.Label40.TabIndex = 409
        Me.Label40.Text = "Tag && Contact:"
        '
        'PanelMinMax
        '
        Me.PanelMinMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.PanelMinMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMinMax.Controls.Add(Me.ReadSetup)
        Me.PanelMinMax.Controls.Add(Me.LabelMaximumDeviceReading)
        Me.PanelMinMax.Controls.Add(Me.Label41)
        Me.PanelMinMax.Controls.Add(Me.clrMaxMin)
        Me.PanelMinMax.Controls.Add(Me.LabelMinDeviceReading)
        Me.PanelMinMax.Controls.Add(Me.Label43)
        Me.PanelMinMax.Location = New System.Drawing.Point(14, 213)
        Me.PanelMinMax.Name = "PanelMinMax"
        Me.PanelMinMax.Size = New System.Drawing.Size(914, 91)
        Me.PanelMinMax.TabIndex = 421
        '
        'ReadSetup
        '
        Me.ReadSetup.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadSetup.Location = New System.Drawing.Point(683, 8)
        Me.ReadSetup.Name = "ReadSetup"
        Me.ReadSetup.Size = New System.Drawing.Size(219, 26)
        Me.ReadSetup.TabIndex = 400
        Me.ReadSetup.Text = "Read Min / Max Input Value"
        Me.ReadSetup.UseVisualStyleBackColor = False
        '
        'LabelMaximumDeviceReading
        '
        Me.LabelMaximumDeviceReading.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LabelMaximumDeviceReading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelMaximumDeviceReading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMaximumDeviceReading.ForeColor = System.Drawing.Color.Black
        Me.LabelMaximumDeviceReading.Location = New System.Drawing.Point(239, 50)
        Me.LabelMaximumDeviceReading.Name = "LabelMaximumDeviceReading"
        Me.LabelMaximumDeviceReading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMaximumDeviceReading.Size = New System.Drawing.Size(438, 26)
        Me.LabelMaximumDeviceReading.TabIndex = 264
        Me.LabelMaximumDeviceReading.Text = "  "
        Me.LabelMaximumDeviceReading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(30, 52)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(208, 20)
        Me.Label41.TabIndex = 263
        Me.Label41.Text = "Maximum Input Value:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'clrMaxMin
        '
        Me.clrMaxMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.clrMaxMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clrMaxMin.Location = New System.Drawing.Point(683, 50)
        Me.clrMaxMin.Name = "clrMaxMin"
        Me.clrMaxMin.Size = New System.Drawing.Size(219, 26)
        Me.clrMaxMin.TabIndex = 387
        Me.clrMaxMin.Text = "Clear Min / Max Input Value"
        Me.clrMaxMin.UseVisualStyleBackColor = False
        '
        'LabelMinDeviceReading
        '
        Me.LabelMinDeviceReading.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LabelMinDeviceReading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelMinDeviceReading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMinDeviceReading.ForeColor = System.Drawing.Color.Black
        Me.LabelMinDeviceReading.Location = New System.Drawing.Point(239, 8)
        Me.LabelMinDeviceReading.Name = "LabelMinDeviceReading"
        Me.LabelMinDeviceReading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMinDeviceReading.Size = New System.Drawing.Size(438, 26)
        Me.LabelMinDeviceReading.TabIndex = 262
        Me.LabelMinDeviceReading.Text = "  "
        Me.LabelMinDeviceReading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(16, 10)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(222, 20)
        Me.Label43.TabIndex = 261
        Me.Label43.Text = "Minimum Input Value:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DM650PM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1122, 615)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "DM650PM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DM650PM- SMART  Voltage/mA Display Logger with Trip"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelCal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Transducer.ResumeLayout(False)
        Me.Transducer.PerformLayout()
        Me.PanelPresetPressure.ResumeLayout(False)
        Me.PanelPresetPressure.PerformLayout()
        CType(Me.PresetValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCorrect.ResumeLayout(False)
        Me.PanelCorrect.PerformLayout()
        Me.ActiveSamplePanel.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.ConverterBarPressure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConvertPsiPressure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberCalPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSignalSet.ResumeLayout(False)
        Me.PanelSignalSet.PerformLayout()
        Me.Sensor.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.ProcessPanel.ResumeLayout(False)
        Me.ProcessPanel.PerformLayout()
        Me.Panel_area.ResumeLayout(False)
        Me.Panel_area.PerformLayout()
        CType(Me.sq_in, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sq_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sq_cm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sq_mm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNullDigits.ResumeLayout(False)
        Me.PanelNullDigits.PerformLayout()
        Me.panelUserSetScale.ResumeLayout(False)
        Me.panelUserSetScale.PerformLayout()
        Me.PanelSegments.ResumeLayout(False)
        Me.PanelSegments.PerformLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.High_display, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lo_display, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelstdDisplayRange.ResumeLayout(False)
        Me.PanelstdDisplayRange.PerformLayout()
        CType(Me.DataGridProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RelaySelect.ResumeLayout(False)
        CType(Me.PictureBoxRly1Dia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRlyKeyDia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelrelay.ResumeLayout(False)
        Me.Panelrelay.PerformLayout()
        CType(Me.SetPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeadBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowBand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DisplayOptions.ResumeLayout(False)
        Me.pnlDisplayOptions.ResumeLayout(False)
        Me.PanelLedOptions.ResumeLayout(False)
        Me.PanelLedOptions.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.RangedTablePanel.ResumeLayout(False)
        Me.RangedTablePanel.PerformLayout()
        CType(Me.NumericUpDownRange7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.pnlLatLong.ResumeLayout(False)
        Me.pnlLatLong.PerformLayout()
        Me.PanelAndroidPasskey.ResumeLayout(False)
        Me.PanelAndroidPasskey.PerformLayout()
        CType(Me.NumericUpDownPassword4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPassword3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPassword2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPassword1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTagContact.ResumeLayout(False)
        Me.PanelTagContact.PerformLayout()
        Me.PanelMinMax.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
