Partial Class DM670PM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM670PM))
        '
        'Contact
        '
        Me.Contact.Location = New System.Drawing.Point(244, 63)
        Me.Contact.MaxLength = 24
        Me.Contact.Name = "Contact"
        Me.Contact.Size = New System.Drawing.Size(357, 22)
        Me.Contact.TabIndex = 418
        Me.Contact.Text = "Click ""Read"" to download"
        Me.Contact.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(160, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 20)
        Me.Label15.TabIndex = 415
        Me.Label15.Text = "Tag :"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(160, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 20)
        Me.Label9.TabIndex = 416
        Me.Label9.Text = "Contact :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 24)
        Me.Label3.TabIndex = 409
        Me.Label3.Text = "Tag && Contact :"
        '
        'PanelMinMax
        '
        Me.PanelMinMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.PanelMinMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMinMax.Controls.Add(Me.ReadSetup)
        Me.PanelMinMax.Controls.Add(Me.LabelMaximumDeviceReading)
        Me.PanelMinMax.Controls.Add(Me.Label17)
        Me.PanelMinMax.Controls.Add(Me.clrMaxMin)
        Me.PanelMinMax.Controls.Add(Me.LabelMinDeviceReading)
        Me.PanelMinMax.Controls.Add(Me.Label20)
        Me.PanelMinMax.Location = New System.Drawing.Point(11, 220)
        Me.PanelMinMax.Name = "PanelMinMax"
        Me.PanelMinMax.Size = New System.Drawing.Size(907, 91)
        Me.PanelMinMax.TabIndex = 421
        '
        'ReadSetup
        '
        Me.ReadSetup.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ReadSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadSetup.Location = New System.Drawing.Point(683, 8)
        Me.ReadSetup.Name = "ReadSetup"
        Me.ReadSetup.Size = New System.Drawing.Size(208, 26)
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
        Me.LabelMaximumDeviceReading.Location = New System.Drawing.Point(244, 50)
        Me.LabelMaximumDeviceReading.Name = "LabelMaximumDeviceReading"
        Me.LabelMaximumDeviceReading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMaximumDeviceReading.Size = New System.Drawing.Size(433, 26)
        Me.LabelMaximumDeviceReading.TabIndex = 264
        Me.LabelMaximumDeviceReading.Text = "  "
        Me.LabelMaximumDeviceReading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(31, 52)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(208, 20)
        Me.Label17.TabIndex = 263
        Me.Label17.Text = "Maximum Input Value :"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'clrMaxMin
        '
        Me.clrMaxMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.clrMaxMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clrMaxMin.Location = New System.Drawing.Point(683, 50)
        Me.clrMaxMin.Name = "clrMaxMin"
        Me.clrMaxMin.Size = New System.Drawing.Size(208, 26)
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
        Me.LabelMinDeviceReading.Location = New System.Drawing.Point(244, 8)
        Me.LabelMinDeviceReading.Name = "LabelMinDeviceReading"
        Me.LabelMinDeviceReading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMinDeviceReading.Size = New System.Drawing.Size(433, 26)
        Me.LabelMinDeviceReading.TabIndex = 262
        Me.LabelMinDeviceReading.Text = "  "
        Me.LabelMinDeviceReading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(17, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(222, 20)
        Me.Label20.TabIndex = 261
        Me.Label20.Text = "Minimum Input Value :"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DM670PM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1129, 595)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "DM670PM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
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
        Me.TransducerPanel.ResumeLayout(False)
        Me.TransducerPanel.PerformLayout()
        Me.PanelPresetOffset.ResumeLayout(False)
        Me.PanelPresetOffset.PerformLayout()
        CType(Me.offset_setpoint_value, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSignalSet.ResumeLayout(False)
        Me.PanelSignalSet.PerformLayout()
        Me.PanelCorrect.ResumeLayout(False)
        Me.PanelCorrect.PerformLayout()
        Me.ActiveSamplePanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberCalPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPresetPressure.ResumeLayout(False)
        Me.PanelPresetPressure.PerformLayout()
        CType(Me.PresetValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Sensor.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel_area.ResumeLayout(False)
        Me.Panel_area.PerformLayout()
        CType(Me.sq_in, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sq_m, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sq_cm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sq_mm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelUserSetScale.ResumeLayout(False)
        Me.panelUserSetScale.PerformLayout()
        CType(Me.High_display, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lo_display, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelstdDisplayRange.ResumeLayout(False)
        Me.PanelstdDisplayRange.PerformLayout()
        Me.PanelXY.ResumeLayout(False)
        Me.PanelXY.PerformLayout()
        Me.PanelSegments.ResumeLayout(False)
        Me.PanelSegments.PerformLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNullDigits.ResumeLayout(False)
        Me.PanelNullDigits.PerformLayout()
        CType(Me.DataGridProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Relay.ResumeLayout(False)
        CType(Me.PictureBoxRlyKeyDiaLatched, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRly2Dia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRly1Dia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRlyKeyDia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBrelay.ResumeLayout(False)
        Me.PanelBrelay.PerformLayout()
        CType(Me.SetPoint_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowBandB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighBandB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeadBandB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelArelay.ResumeLayout(False)
        Me.PanelArelay.PerformLayout()
        CType(Me.SetPoint_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowBandA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HighBandA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeadBandA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DisplayOptions.ResumeLayout(False)
        Me.PanelAvgLog.ResumeLayout(False)
        CType(Me.NoAvgReadings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFrontButtons.ResumeLayout(False)
        Me.PanelFrontButtons.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.PanelDisplayOptions.ResumeLayout(False)
        Me.PanelLedOptions.ResumeLayout(False)
        Me.PanelLedOptions.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.RangedTablePanel.ResumeLayout(False)
        Me.RangedTablePanel.PerformLayout()
        CType(Me.NumericUpDownRange7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRange1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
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
