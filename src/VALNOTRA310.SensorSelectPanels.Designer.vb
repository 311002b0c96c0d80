Partial Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA310))
        '
        'SensorOffset_2
        '
        Me.SensorOffset_2.Minimum = New Decimal(New Integer() {20, 0, 0, -2147483648})
        Me.SensorOffset_2.Name = "SensorOffset_2"
        Me.SensorOffset_2.Size = New System.Drawing.Size(126, 22)
        Me.SensorOffset_2.TabIndex = 322
        Me.SensorOffset_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSenBOffset
        '
        Me.lblSenBOffset.AutoSize = True
        Me.lblSenBOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenBOffset.ForeColor = System.Drawing.Color.Black
        Me.lblSenBOffset.Location = New System.Drawing.Point(10, 1)
        Me.lblSenBOffset.Name = "lblSenBOffset"
        Me.lblSenBOffset.Size = New System.Drawing.Size(191, 16)
        Me.lblSenBOffset.TabIndex = 284
        Me.lblSenBOffset.Text = "Sensor B Offset (Eng Unit):"
        '
        'SensorOffset
        '
        Me.SensorOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorOffset.DecimalPlaces = 2
        Me.SensorOffset.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!)
        Me.SensorOffset.ForeColor = System.Drawing.Color.Blue
        Me.SensorOffset.Location = New System.Drawing.Point(9, 18)
        Me.SensorOffset.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.SensorOffset.Minimum = New Decimal(New Integer() {20, 0, 0, -2147483648})
        Me.SensorOffset.Name = "SensorOffset"
        Me.SensorOffset.Size = New System.Drawing.Size(126, 22)
        Me.SensorOffset.TabIndex = 322
        Me.SensorOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SensorAFailLabel
        '
        Me.SensorAFailLabel.AutoSize = True
        Me.SensorAFailLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorAFailLabel.ForeColor = System.Drawing.Color.Black
        Me.SensorAFailLabel.Location = New System.Drawing.Point(228, 1)
        Me.SensorAFailLabel.Name = "SensorAFailLabel"
        Me.SensorAFailLabel.Size = New System.Drawing.Size(203, 16)
        Me.SensorAFailLabel.TabIndex = 323
        Me.SensorAFailLabel.Text = "Sensor A Burnout (Eng Unit):"
        '
        'lblSenAOffset
        '
        Me.lblSenAOffset.AutoSize = True
        Me.lblSenAOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenAOffset.ForeColor = System.Drawing.Color.Black
        Me.lblSenAOffset.Location = New System.Drawing.Point(6, 1)
        Me.lblSenAOffset.Name = "lblSenAOffset"
        Me.lblSenAOffset.Size = New System.Drawing.Size(191, 16)
        Me.lblSenAOffset.TabIndex = 284
        Me.lblSenAOffset.Text = "Sensor A Offset (Eng Unit):"
        '
        'PanelSensorSelect
        '
        Me.PanelSensorSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelSensorSelect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSensorSelect.Controls.Add(Me.ConnectionDiagramButton)
        Me.PanelSensorSelect.Controls.Add(Me.CboSelectSensor)
        Me.PanelSensorSelect.Controls.Add(Me.Panel_TC_Select)
        Me.PanelSensorSelect.Controls.Add(Me.Panel_Res_wires)
        Me.PanelSensorSelect.Controls.Add(Me.Panel_RTD_Ohms_Select)
        Me.PanelSensorSelect.Controls.Add(Me.lblSelectRange)
        Me.PanelSensorSelect.Controls.Add(Me.lblSensor_Range)
        Me.PanelSensorSelect.Controls.Add(Me.lblSelectSensor)
        Me.PanelSensorSelect.Location = New System.Drawing.Point(6, 6)
        Me.PanelSensorSelect.Name = "PanelSensorSelect"
        Me.PanelSensorSelect.Size = New System.Drawing.Size(916, 109)
        Me.PanelSensorSelect.TabIndex = 338
        '
        'ConnectionDiagramButton
        '
        Me.ConnectionDiagramButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectionDiagramButton.Location = New System.Drawing.Point(330, 3)
        Me.ConnectionDiagramButton.Name = "ConnectionDiagramButton"
        Me.ConnectionDiagramButton.Size = New System.Drawing.Size(81, 50)
        Me.ConnectionDiagramButton.TabIndex = 339
        Me.ConnectionDiagramButton.Text = "Connection Diagram"
        Me.ConnectionDiagramButton.UseVisualStyleBackColor = True
        '
        'CboSelectSensor
        '
        Me.CboSelectSensor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSelectSensor.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSelectSensor.FormattingEnabled = True
        Me.CboSelectSensor.Items.AddRange(New Object() {"Ohms", "Slide Wire", "Single mV  (mV_A)", "Single Thermocouple (TC_A)", "Single RTD (RTD_A)", "Dual mV (Average)", "Dual mV (mV_A  + mV_B)", "Dual mV (mV_A  -  mV_B)", "Dual mV (Highest mV_A or mV_B)", "Dual mV (Lowest mV_A or mV_B)", "Dual Thermocouple with Redundancy", "Dual Thermocouple  Average", "Dual Thermocouple (TC_A + TC_B)", "Dual Thermocouple (TC_A - TC_B)", "Dual Thermocouple (Highest TC_A or TC_B)", "Dual Thermocouple (Lowest TC_A or TC_B)", "Dual RTD Average", "Dual RTD (RTD_A + RTD_B)", "Dual RTD (RTD_A - RTD_B)", "Dual RTD (Highest RTD_A or RTD_B)", "Dual RTD (Lowest RTD_A or RTD_B)"})
        Me.CboSelectSensor.Location = New System.Drawing.Point(4, 24)
        Me.CboSelectSensor.Name = "CboSelectSensor"
        Me.CboSelectSensor.Size = New System.Drawing.Size(320, 24)
        Me.CboSelectSensor.TabIndex = 330
        '
        'Panel_TC_Select
        '
        Me.Panel_TC_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel_TC_Select.Controls.Add(Me.Select_TC_Type)
        Me.Panel_TC_Select.Controls.Add(Me.lblColdJunction)
        Me.Panel_TC_Select.Controls.Add(Me.lblThermocoupleOptions)
        Me.Panel_TC_Select.Controls.Add(Me.FixedCJ_value)
        Me.Panel_TC_Select.Controls.Add(Me.cboTC)
        Me.Panel_TC_Select.Controls.Add(Me.RadioButtonCJFixed)
        Me.Panel_TC_Select.Controls.Add(Me.RadioButtonCJAuto)
        Me.Panel_TC_Select.Location = New System.Drawing.Point(661, 0)
        Me.Panel_TC_Select.Name = "Panel_TC_Select"
        Me.Panel_TC_Select.Size = New System.Drawing.Size(253, 104)
        Me.Panel_TC_Select.TabIndex = 325
        '
        'Select_TC_Type
        '
        Me.Select_TC_Type.AutoSize = True
        Me.Select_TC_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Select_TC_Type.ForeColor = System.Drawing.Color.Black
        Me.Select_TC_Type.Location = New System.Drawing.Point(10, 26)
        Me.Select_TC_Type.Name = "Select_TC_Type"
        Me.Select_TC_Type.Size = New System.Drawing.Size(65, 20)
        Me.Select_TC_Type.TabIndex = 338
        Me.Select_TC_Type.Text = "Select"
        Me.Select_TC_Type.UseVisualStyleBackColor = True
        '
        'lblColdJunction
        '
        Me.lblColdJunction.AutoSize = True
        Me.lblColdJunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColdJunction.ForeColor = System.Drawing.Color.Black
        Me.lblColdJunction.Location = New System.Drawing.Point(3, 80)
        Me.lblColdJunction.Name = "lblColdJunction"
        Me.lblColdJunction.Size = New System.Drawing.Size(27, 16)
        Me.lblColdJunction.TabIndex = 335
        Me.lblColdJunction.Text = "CJ:"
        '
        'lblThermocoupleOptions
        '
        Me.lblThermocoupleOptions.AutoSize = True
        Me.lblThermocoupleOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThermocoupleOptions.ForeColor = System.Drawing.Color.Black
        Me.lblThermocoupleOptions.Location = New System.Drawing.Point(3, 3)
        Me.lblThermocoupleOptions.Name = "lblThermocoupleOptions"
        Me.lblThermocoupleOptions.Size = New System.Drawing.Size(169, 16)
        Me.lblThermocoupleOptions.TabIndex = 334
        Me.lblThermocoupleOptions.Text = "Thermocouple Options:"
        '
        'FixedCJ_value
        '
        Me.FixedCJ_value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FixedCJ_value.DecimalPlaces = 1
        Me.FixedCJ_value.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FixedCJ_value.ForeColor = System.Drawing.Color.Blue
        Me.FixedCJ_value.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.FixedCJ_value.Location = New System.Drawing.Point(169, 78)
        Me.FixedCJ_value.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.FixedCJ_value.Minimum = New Decimal(New Integer() {45, 0, 0, -2147483648})
        Me.FixedCJ_value.Name = "FixedCJ_value"
        Me.FixedCJ_value.Size = New System.Drawing.Size(72, 22)
        Me.FixedCJ_value.TabIndex = 334
        Me.FixedCJ_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboTC
        '
        Me.cboTC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTC.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTC.FormattingEnabled = True
        Me.cboTC.Items.AddRange(New Object() {"TC Type_K", "TC Type_J", "TC Type_N", "TC Type_E", "TC Type_T", "TC Type_R", "TC Type_S", "TC Type_L", "TC Type_U", "TC Type_B", "TC Type_C", "TC Type_D", "TC Type_G", "TC Library"})
        Me.cboTC.Location = New System.Drawing.Point(81, 24)
        Me.cboTC.Name = "cboTC"
        Me.cboTC.Size = New System.Drawing.Size(125, 24)
        Me.cboTC.TabIndex = 218
        '
        'RadioButtonCJFixed
        '
        Me.RadioButtonCJFixed.AutoSize = True
        Me.RadioButtonCJFixed.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCJFixed.Location = New System.Drawing.Point(103, 78)
        Me.RadioButtonCJFixed.Name = "RadioButtonCJFixed"
        Me.RadioButtonCJFixed.Size = New System.Drawing.Size(60, 20)
        Me.RadioButtonCJFixed.TabIndex = 333
        Me.RadioButtonCJFixed.TabStop = True
        Me.RadioButtonCJFixed.Text = "Fixed"
        Me.RadioButtonCJFixed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonCJFixed.UseVisualStyleBackColor = True
        '
        'RadioButtonCJAuto
        '
        Me.RadioButtonCJAuto.AutoSize = True
        Me.RadioButtonCJAuto.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCJAuto.Location = New System.Drawing.Point(40, 78)
        Me.RadioButtonCJAuto.Name = "RadioButtonCJAuto"
        Me.RadioButtonCJAuto.Size = New System.Drawing.Size(57, 20)
        Me.RadioButtonCJAuto.TabIndex = 332
        Me.RadioButtonCJAuto.TabStop = True
        Me.RadioButtonCJAuto.Text = "Auto"
        Me.RadioButtonCJAuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioButtonCJAuto.UseVisualStyleBackColor = True
        '
        'Panel_Res_wires
        '
        Me.Panel_Res_wires.Controls.Add(Me.RadioButton4Wire)
        Me.Panel_Res_wires.Controls.Add(Me.RadioButton3Wire)
        Me.Panel_Res_wires.Controls.Add(Me.RadioButton2Wire)
        Me.Panel_Res_wires.Controls.Add(Me.lblLeads)
        Me.Panel_Res_wires.Location = New System.Drawing.Point(417, 71)
        Me.Panel_Res_wires.Name = "Panel_Res_wires"
        Me.Panel_Res_wires.Size = New System.Drawing.Size(211, 33)
        Me.Panel_Res_wires.TabIndex = 338
        '
        'RadioButton4Wire
        '
        Me.RadioButton4Wire.AutoSize = True
        Me.RadioButton4Wire.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4Wire.Location = New System.Drawing.Point(158, 7)
        Me.RadioButton4Wire.Name = "RadioButton4Wire"
        Me.RadioButton4Wire.Size = New System.Drawing.Size(34, 20)
        Me.RadioButton4Wire.TabIndex = 1
        Me.RadioButton4Wire.TabStop = True
        Me.RadioButton4Wire.Text = "4"
        Me.RadioButton4Wire.UseVisualStyleBackColor = True
        '
        'RadioButton3Wire
        '
        Me.RadioButton3Wire.AutoSize = True
        Me.RadioButton3Wire.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3Wire.Location = New System.Drawing.Point(105, 7)
        Me.RadioButton3Wire.Name = "RadioButton3Wire"
        Me.RadioButton3Wire.Size = New System.Drawing.Size(34, 20)
        Me.RadioButton3Wire.TabIndex = 0
        Me.RadioButton3Wire.TabStop = True
        Me.RadioButton3Wire.Text = "3"
        Me.RadioButton3Wire.UseVisualStyleBackColor = True
        '
        'RadioButton2Wire
        '
        Me.RadioButton2Wire.AutoSize = True
        Me.RadioButton2Wire.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2Wire.Location = New System.Drawing.Point(58, 7)
        Me.RadioButton2Wire.Name = "RadioButton2Wire"
        Me.RadioButton2Wire.Size = New System.Drawing.Size(34, 20)
        Me.RadioButton2Wire.TabIndex = 233
        Me.RadioButton2Wire.TabStop = True
        Me.RadioButton2Wire.Text = "2"
        Me.RadioButton2Wire.UseVisualStyleBackColor = True
        '
        'lblLeads
        '
        Me.lblLeads.AutoSize = True
        Me.lblLeads.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeads.Location = New System.Drawing.Point(3, 9)
        Me.lblLeads.Name = "lblLeads"
        Me.lblLeads.Size = New System.Drawing.Size(49, 16)
        Me.lblLeads.TabIndex = 329
        Me.lblLeads.Text = "Leads:"
        '
        'Panel_RTD_Ohms_Select
        '
        Me.Panel_RTD_Ohms_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel_RTD_Ohms_Select.Controls.Add(Me.Select_RTD_Type)
        Me.Panel_RTD_Ohms_Select.Controls.Add(Me.lblResistanceOptions)
        Me.Panel_RTD_Ohms_Select.Controls.Add(Me.cboRTD)
        Me.Panel_RTD_Ohms_Select.Location = New System.Drawing.Point(417, -1)
        Me.Panel_RTD_Ohms_Select.Name = "Panel_RTD_Ohms_Select"
        Me.Panel_RTD_Ohms_Select.Size = New System.Drawing.Size(211, 66)
        Me.Panel_RTD_Ohms_Select.TabIndex = 330
        '
        'Select_RTD_Type
        '
        Me.Select_RTD_Type.AutoSize = True
        Me.Select_RTD_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Select_RTD_Type.ForeColor = System.Drawing.Color.Black
        Me.Select_RTD_Type.Location = New System.Drawing.Point(6, 27)
        Me.Select_RTD_Type.Name = "Select_RTD_Type"
        Me.Select_RTD_Type.Size = New System.Drawing.Size(65, 20)
        Me.Select_RTD_Type.TabIndex = 337
        Me.Select_RTD_Type.Text = "Select"
        Me.Select_RTD_Type.UseVisualStyleBackColor = True
        '
        'lblResistanceOptions
        '
        Me.lblResistanceOptions.AutoSize = True
        Me.lblResistanceOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResistanceOptions.ForeColor = System.Drawing.Color.Black
        Me.lblResistanceOptions.Location = New System.Drawing.Point(3, 4)
        Me.lblResistanceOptions.Name = "lblResistanceOptions"
        Me.lblResistanceOptions.Size = New System.Drawing.Size(105, 16)
        Me.lblResistanceOptions.TabIndex = 336
        Me.lblResistanceOptions.Text = "RTD  Options:"
        '
        'cboRTD
        '
        Me.cboRTD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRTD.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRTD.FormattingEnabled = True
        Me.cboRTD.Items.AddRange(New Object() {"RTD Pt 100 ", "RTD Pt 500", "RTD Pt 1000", "RTD Ni 100", "RTD Ni 120", "RTD Ni 1000", "RTD Cu 53", "RTD Cu 100", "RTD Cu 1000", "RTD Library"})
        Me.cboRTD.Location = New System.Drawing.Point(83, 25)
        Me.cboRTD.Name = "cboRTD"
        Me.cboRTD.Size = New System.Drawing.Size(125, 24)
        Me.cboRTD.TabIndex = 217
        '
        'lblSelectRange
        '
        Me.lblSelectRange.AutoSize = True
        Me.lblSelectRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectRange.ForeColor = System.Drawing.Color.Black
        Me.lblSelectRange.Location = New System.Drawing.Point(6, 55)
        Me.lblSelectRange.Name = "lblSelectRange"
        Me.lblSelectRange.Size = New System.Drawing.Size(145, 16)
        Me.lblSelectRange.TabIndex = 332
        Me.lblSelectRange.Text = "Sensor Range (SV):"
        '
        'lblSensor_Range
        '
        Me.lblSensor_Range.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSensor_Range.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSensor_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensor_Range.ForeColor = System.Drawing.Color.Blue
        Me.lblSensor_Range.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lblSensor_Range.Location = New System.Drawing.Point(9, 73)
        Me.lblSensor_Range.Name = "lblSensor_Range"
        Me.lblSensor_Range.Size = New System.Drawing.Size(339, 23)
        Me.lblSensor_Range.TabIndex = 280
        Me.lblSensor_Range.UseCompatibleStateImageBehavior = False
        '
        'lblSelectSensor
        '
        Me.lblSelectSensor.AutoSize = True
        Me.lblSelectSensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectSensor.ForeColor = System.Drawing.Color.Black
        Me.lblSelectSensor.Location = New System.Drawing.Point(6, 3)
        Me.lblSelectSensor.Name = "lblSelectSensor"
        Me.lblSelectSensor.Size = New System.Drawing.Size(100, 16)
        Me.lblSelectSensor.TabIndex = 328
        Me.lblSelectSensor.Text = "Selct Sensor:"
        '
        'TabControl
        '
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl.Controls.Add(Me.Sensor)
        Me.TabControl.Controls.Add(Me.ProcessScaling)
        Me.TabControl.Controls.Add(Me.Output)
        Me.TabControl.Controls.Add(Me.Diagnostics)
        Me.TabControl.Controls.Add(Me.DataLog)
        Me.TabControl.Controls.Add(Me.HartInfo)
        Me.TabControl.Controls.Add(Me.HartSpec)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TabControl.Location = New System.Drawing.Point(4, 28)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(954, 261)
        Me.TabControl.TabIndex = 195
        '
        'ReadRefreshTimer
        '
        Me.ReadRefreshTimer.Interval = 500
        '
        'CheckBoxNamur43
        '
        Me.CheckBoxNamur43.AutoSize = True
        Me.CheckBoxNamur43.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxNamur43.Location = New System.Drawing.Point(495, 17)
        Me.CheckBoxNamur43.Name = "CheckBoxNamur43"
        Me.CheckBoxNamur43.Size = New System.Drawing.Size(89, 20)
        Me.CheckBoxNamur43.TabIndex = 380
        Me.CheckBoxNamur43.Text = "Namur 43"
        Me.CheckBoxNamur43.UseVisualStyleBackColor = True
        '
        'VALNOTRA310
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(960, 660)
        Me.Controls.Add(Me.Panel_USB_Connected_Data)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA310"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA310 - UNIVERSAL TEMPERATURE TRANSMITTER"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelCal.ResumeLayout(False)
        Me.PanelCal.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel_USB_Connected_Data.ResumeLayout(False)
        Me.PanelLiveData.ResumeLayout(False)
        Me.PanelLiveData.PerformLayout()
        CType(Me.DataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DataLog.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Diagnostics.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.HartSpec.ResumeLayout(False)
        Me.PanelHartInfo.ResumeLayout(False)
        Me.PanelHartInfo.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        CType(Me.EXDevStaBit0PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        CType(Me.EXDevStaBit1PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        CType(Me.EXDevStaBit2PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        CType(Me.EXDevStaBit3PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        CType(Me.EXDevStaBit4PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        CType(Me.EXDevStaBit5PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        CType(Me.EXDevStaBit6PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        CType(Me.EXDevStaBit7PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        CType(Me.DevStaBit0PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        CType(Me.DevStaBit1PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        CType(Me.DevStaBit2PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        CType(Me.DevStaBit3PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        CType(Me.DevStaBit4PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        CType(Me.DevStaBit5PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.DevStaBit6PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.DevStaBit7PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HartInfo.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.cboPollingAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FinalAssyNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TagDateDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TagDateyear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TagDatemonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.lblSerialNumber_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Output.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel_Loop_output.ResumeLayout(False)
        Me.Panel_Loop_output.PerformLayout()
        Me.Panel_Loop_Range.ResumeLayout(False)
        Me.Panel_Loop_Range.PerformLayout()
        CType(Me.MinLoopCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxLoopCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Loop_Preset.ResumeLayout(False)
        Me.Panel_Loop_Preset.PerformLayout()
        CType(Me.PresetOutputValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrimOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrimOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PVLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PVHigh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ProcessScaling.ResumeLayout(False)
        Me.PanelProfile.ResumeLayout(False)
        Me.PanelProfile.PerformLayout()
        Me.PanelTempWizard.ResumeLayout(False)
        Me.PanelTempWizard.PerformLayout()
        Me.PanelSegments.ResumeLayout(False)
        Me.PanelSegments.PerformLayout()
        CType(Me.segments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelScaling.ResumeLayout(False)
        Me.PanelScaling.PerformLayout()
        CType(Me.ProfileInHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfileInLo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.ProfileOutHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProfileOutLo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridChannel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Sensor.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.Setpoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSensorConfig.ResumeLayout(False)
        Me.PanelSensorConfig.PerformLayout()
        CType(Me.SensorA_Fail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_sensor_b.ResumeLayout(False)
        Me.Panel_sensor_b.PerformLayout()
        CType(Me.SensorB_fail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorOffset_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SensorOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSensorSelect.ResumeLayout(False)
        Me.PanelSensorSelect.PerformLayout()
        Me.Panel_TC_Select.ResumeLayout(False)
        Me.Panel_TC_Select.PerformLayout()
        CType(Me.FixedCJ_value, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Res_wires.ResumeLayout(False)
        Me.Panel_Res_wires.PerformLayout()
        Me.Panel_RTD_Ohms_Select.ResumeLayout(False)
        Me.Panel_RTD_Ohms_Select.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
