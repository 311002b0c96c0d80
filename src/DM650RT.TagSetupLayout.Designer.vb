Partial Class DM650RT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM650RT))
        '
        'Tag_No
        '
        Me.Tag_No.BackColor = System.Drawing.Color.AliceBlue
        Me.Tag_No.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tag_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tag_No.ForeColor = System.Drawing.Color.Blue
        Me.Tag_No.Location = New System.Drawing.Point(104, 43)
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
        Me.Contact.Location = New System.Drawing.Point(104, 80)
        Me.Contact.MaxLength = 24
        Me.Contact.Name = "Contact"
        Me.Contact.Size = New System.Drawing.Size(357, 22)
        Me.Contact.TabIndex = 418
        Me.Contact.Text = "Click ""Read"" to download"
        Me.Contact.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(6, 42)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(78, 20)
        Me.Label29.TabIndex = 415
        Me.Label29.Text = "Tag:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(6, 79)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(78, 20)
        Me.Label33.TabIndex = 416
        Me.Label33.Text = "Contact:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(3, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(148, 24)
        Me.Label34.TabIndex = 409
        Me.Label34.Text = "Tag && Contact:"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.ReadSetup)
        Me.Panel8.Controls.Add(Me.LabelMaximumDeviceReading)
        Me.Panel8.Controls.Add(Me.Label40)
        Me.Panel8.Controls.Add(Me.clrMaxMin)
        Me.Panel8.Controls.Add(Me.LabelMinDeviceReading)
        Me.Panel8.Controls.Add(Me.Label41)
        Me.Panel8.Location = New System.Drawing.Point(20, 260)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(808, 91)
        Me.Panel8.TabIndex = 421
        '
        'ReadSetup
        '
        Me.ReadSetup.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadSetup.Location = New System.Drawing.Point(653, 10)
        Me.ReadSetup.Name = "ReadSetup"
        Me.ReadSetup.Size = New System.Drawing.Size(134, 26)
        Me.ReadSetup.TabIndex = 400
        Me.ReadSetup.Text = "Read Max/Min"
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
        Me.LabelMaximumDeviceReading.Size = New System.Drawing.Size(388, 26)
        Me.LabelMaximumDeviceReading.TabIndex = 264
        Me.LabelMaximumDeviceReading.Text = "  "
        Me.LabelMaximumDeviceReading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(30, 52)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(208, 20)
        Me.Label40.TabIndex = 263
        Me.Label40.Text = "Maximum Device Reading:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'clrMaxMin
        '
        Me.clrMaxMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.clrMaxMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clrMaxMin.Location = New System.Drawing.Point(653, 48)
        Me.clrMaxMin.Name = "clrMaxMin"
        Me.clrMaxMin.Size = New System.Drawing.Size(134, 26)
        Me.clrMaxMin.TabIndex = 387
        Me.clrMaxMin.Text = "Clear Max/Min"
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
        Me.LabelMinDeviceReading.Size = New System.Drawing.Size(388, 26)
        Me.LabelMinDeviceReading.TabIndex = 262
        Me.LabelMinDeviceReading.Text = "  "
        Me.LabelMinDeviceReading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(16, 10)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(222, 20)
        Me.Label41.TabIndex = 261
        Me.Label41.Text = "Miniumum Device Reading:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonDisplayTest
        '
        Me.ButtonDisplayTest.BackColor = System.Drawing.Color.Orchid
        Me.ButtonDisplayTest.Location = New System.Drawing.Point(887, 8)
        Me.ButtonDisplayTest.Name = "ButtonDisplayTest"
        Me.ButtonDisplayTest.Size = New System.Drawing.Size(122, 26)
        Me.ButtonDisplayTest.TabIndex = 269
        Me.ButtonDisplayTest.Text = "Display Test"
        Me.ButtonDisplayTest.UseVisualStyleBackColor = False
        '
        'DM650RT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1129, 612)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Batch_count)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "DM650RT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DM650RT - SMART  RATE TOTALISE  DISPLAY"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Batch_count.ResumeLayout(False)
        Me.Batch_count.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelCal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.RelaySelect.ResumeLayout(False)
        Me.RelaySelect.PerformLayout()
        Me.PanelPulseDuration.ResumeLayout(False)
        Me.PanelPulseDuration.PerformLayout()
        Me.Panelrelay.ResumeLayout(False)
        Me.Panelrelay.PerformLayout()
        CType(Me.SetPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeadBand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DisplayOptions.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Rate.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.PresetValue.ResumeLayout(False)
        Me.PresetValue.PerformLayout()
        CType(Me.Preset_signal_value, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSignalSet.ResumeLayout(False)
        Me.PanelSignalSet.PerformLayout()
        CType(Me.MinSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSegments.ResumeLayout(False)
        Me.PanelSegments.PerformLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.Totalise.ResumeLayout(False)
        Me.Totalise.PerformLayout()
        CType(Me.BatchReset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalReset_A_count_down, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalReset_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.totalstart_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Divisor_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Factor_A, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.RangedTablePanel.ResumeLayout(False)
        Me.RangedTablePanel.PerformLayout()
        CType(Me.NumericUpDownRange7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.NumericUpDownPassword4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPassword3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPassword2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPassword1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
