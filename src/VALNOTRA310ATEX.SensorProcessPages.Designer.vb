Partial Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    'NOTE: the following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.SensorA_Fail.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.SensorA_Fail.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.SensorA_Fail.Name = "SensorA_Fail"
        Me.SensorA_Fail.Size = New System.Drawing.Size(110, 22)
        Me.SensorA_Fail.TabIndex = 341
        Me.SensorA_Fail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SensorA_Fail.Value = New Decimal(New Integer() {12000, 0, 0, 0})
        '
        'Panel_sensor_b
        '
        Me.Panel_sensor_b.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel_sensor_b.Controls.Add(Me.butSenBBurnLow)
        Me.Panel_sensor_b.Controls.Add(Me.butSenBBurnHigh)
        Me.Panel_sensor_b.Controls.Add(Me.lblSenBFail)
        Me.Panel_sensor_b.Controls.Add(Me.SensorB_fail)
        Me.Panel_sensor_b.Controls.Add(Me.SensorOffset_2)
        Me.Panel_sensor_b.Controls.Add(Me.lblSenBOffset)
        Me.Panel_sensor_b.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_sensor_b.Location = New System.Drawing.Point(459, 0)
        Me.Panel_sensor_b.Name = "Panel_sensor_b"
        Me.Panel_sensor_b.Size = New System.Drawing.Size(456, 45)
        Me.Panel_sensor_b.TabIndex = 340
        '
        'butSenBBurnLow
        '
        Me.butSenBBurnLow.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSenBBurnLow.Location = New System.Drawing.Point(236, 17)
        Me.butSenBBurnLow.Name = "butSenBBurnLow"
        Me.butSenBBurnLow.Size = New System.Drawing.Size(40, 25)
        Me.butSenBBurnLow.TabIndex = 345
        Me.butSenBBurnLow.Text = "Low"
        Me.butSenBBurnLow.UseVisualStyleBackColor = True
        '
        'butSenBBurnHigh
        '
        Me.butSenBBurnHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSenBBurnHigh.Location = New System.Drawing.Point(277, 17)
        Me.butSenBBurnHigh.Name = "butSenBBurnHigh"
        Me.butSenBBurnHigh.Size = New System.Drawing.Size(40, 25)
        Me.butSenBBurnHigh.TabIndex = 344
        Me.butSenBBurnHigh.Text = "High"
        Me.butSenBBurnHigh.UseVisualStyleBackColor = True
        '
        'lblSenBFail
        '
        Me.lblSenBFail.AutoSize = True
        Me.lblSenBFail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenBFail.ForeColor = System.Drawing.Color.Black
        Me.lblSenBFail.Location = New System.Drawing.Point(233, 1)
        Me.lblSenBFail.Name = "lblSenBFail"
        Me.lblSenBFail.Size = New System.Drawing.Size(203, 16)
        Me.lblSenBFail.TabIndex = 342
        Me.lblSenBFail.Text = "Sensor B Burnout (Eng Unit):"
        '
        'SensorB_fail
        '
        Me.SensorB_fail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorB_fail.DecimalPlaces = 2
        Me.SensorB_fail.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorB_fail.ForeColor = System.Drawing.Color.Blue
        Me.SensorB_fail.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.SensorB_fail.Location = New System.Drawing.Point(323, 18)
        Me.SensorB_fail.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.SensorB_fail.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.SensorB_fail.Name = "SensorB_fail"
        Me.SensorB_fail.Size = New System.Drawing.Size(110, 22)
        Me.SensorB_fail.TabIndex = 342
        Me.SensorB_fail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SensorB_fail.Value = New Decimal(New Integer() {12000, 0, 0, 0})
        '
        'SensorOffset_2
        '
        Me.SensorOffset_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SensorOffset_2.DecimalPlaces = 2
        Me.SensorOffset_2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!)
        Me.SensorOffset_2.ForeColor = System.Drawing.Color.Blue
        Me.SensorOffset_2.Location = New System.Drawing.Point(13, 18)
        Me.SensorOffset_2.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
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
        'ProcessScaling
        '
        Me.ProcessScaling.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ProcessScaling.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProcessScaling.Controls.Add(Me.PanelProfile)
        Me.ProcessScaling.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessScaling.Location = New System.Drawing.Point(4, 28)
        Me.ProcessScaling.Name = "ProcessScaling"
        Me.ProcessScaling.Size = New System.Drawing.Size(946, 229)
        Me.ProcessScaling.TabIndex = 5
        Me.ProcessScaling.Text = "Process "
        '
        'PanelProfile
        '
        Me.PanelProfile.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelProfile.Controls.Add(Me.PanelSegments)
        Me.PanelProfile.Controls.Add(Me.Lbl_Profile_out_Range)
        Me.PanelProfile.Controls.Add(Me.Panel2)
        Me.PanelProfile.Controls.Add(Me.Lbl_Profile_in_Range)
        Me.PanelProfile.Controls.Add(Me.lblInfoProcessUnits)
        Me.PanelProfile.Controls.Add(Me.LblInfoProcessRange)
        Me.PanelProfile.Controls.Add(Me.PanelScaling)
        Me.PanelProfile.Controls.Add(Me.lblsensorrange_profile)
        Me.PanelProfile.Controls.Add(Me.CboPVUnits)
        Me.PanelProfile.Controls.Add(Me.DataGridChannel)
        Me.PanelProfile.Controls.Add(Me.PanelTempWizard)
        Me.PanelProfile.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelProfile.Location = New System.Drawing.Point(3, 3)
        Me.PanelProfile.Name = "PanelProfile"
        Me.PanelProfile.Size = New System.Drawing.Size(929, 226)
        Me.PanelProfile.TabIndex = 325
        '
        'PanelSegments
        '
        Me.PanelSegments.Controls.Add(Me.segments)
        Me.PanelSegments.Controls.Add(Me.lblPoints)
        Me.PanelSegments.Location = New System.Drawing.Point(562, 71)
        Me.PanelSegments.Name = "PanelSegments"
        Me.PanelSegments.Size = New System.Drawing.Size(73, 74)
        Me.PanelSegments.TabIndex = 349
        '
        'segments
        '
        Me.segments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.segments.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.segments.Location = New System.Drawing.Point(10, 32)
        Me.segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.segments.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.segments.Name = "segments"
        Me.segments.Size = New System.Drawing.Size(52, 21)
        Me.segments.TabIndex = 315
        Me.segments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.segments.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lblPoints
        '
        Me.lblPoints.AutoSize = True
        Me.lblPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoints.Location = New System.Drawing.Point(7, 13)
        Me.lblPoints.Name = "lblPoints"
        Me.lblPoints.Size = New System.Drawing.Size(48, 16)
        Me.lblPoints.TabIndex = 330
        Me.lblPoints.Text = "Points:"
        '
        'Lbl_Profile_out_Range
        '
        Me.Lbl_Profile_out_Range.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Profile_out_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Lbl_Profile_out_Range.ForeColor = System.Drawing.Color.Red
        Me.Lbl_Profile_out_Range.Location = New System.Drawing.Point(415, 39)
        Me.Lbl_Profile_out_Range.Name = "Lbl_Profile_out_Range"
        Me.Lbl_Profile_out_Range.Size = New System.Drawing.Size(220, 23)
        Me.Lbl_Profile_out_Range.TabIndex = 346
        Me.Lbl_Profile_out_Range.Text = "(0 to 100)"
        Me.Lbl_Profile_out_Range.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ScalieProfileOn)
        Me.Panel2.Controls.Add(Me.ScaleOn)
        Me.Panel2.Controls.Add(Me.ScaleOff)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(327, 30)
        Me.Panel2.TabIndex = 348
        '
        'ScalieProfileOn
        '
        Me.ScalieProfileOn.AutoSize = True
        Me.ScalieProfileOn.Location = New System.Drawing.Point(122, 5)
        Me.ScalieProfileOn.Name = "ScalieProfileOn"
        Me.ScalieProfileOn.Size = New System.Drawing.Size(65, 20)
        Me.ScalieProfileOn.TabIndex = 2
        Me.ScalieProfileOn.TabStop = True
        Me.ScalieProfileOn.Text = "Profile"
        Me.ScalieProfileOn.UseVisualStyleBackColor = True
        '
        'ScaleOn
        '
        Me.ScaleOn.AutoSize = True
        Me.ScaleOn.Location = New System.Drawing.Point(57, 5)
        Me.ScaleOn.Name = "ScaleOn"
        Me.ScaleOn.Size = New System.Drawing.Size(59, 20)
        Me.ScaleOn.TabIndex = 1
        Me.ScaleOn.TabStop = True
        Me.ScaleOn.Text = "Scale"
        Me.ScaleOn.UseVisualStyleBackColor = True
        '
        'ScaleOff
        '
        Me.ScaleOff.AutoSize = True
        Me.ScaleOff.Location = New System.Drawing.Point(7, 5)
        Me.ScaleOff.Name = "ScaleOff"
        Me.ScaleOff.Size = New System.Drawing.Size(44, 20)
        Me.ScaleOff.TabIndex = 0
        Me.ScaleOff.TabStop = True
        Me.ScaleOff.Text = "Off"
        Me.ScaleOff.UseVisualStyleBackColor = True
        '
        'Lbl_Profile_in_Range
        '
        Me.Lbl_Profile_in_Range.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Profile_in_Range.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Lbl_Profile_in_Range.ForeColor = System.Drawing.Color.Blue
        Me.Lbl_Profile_in_Range.Location = New System.Drawing.Point(110, 39)
        Me.Lbl_Profile_in_Range.Name = "Lbl_Profile_in_Range"
        Me.Lbl_Profile_in_Range.Size = New System.Drawing.Size(220, 23)
        Me.Lbl_Profile_in_Range.TabIndex = 347
        Me.Lbl_Profile_in_Range.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfoProcessUnits
        '
        Me.lblInfoProcessUnits.AutoSize = True
        Me.lblInfoProcessUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoProcessUnits.ForeColor = System.Drawing.Color.Black
        Me.lblInfoProcessUnits.Location = New System.Drawing.Point(367, 10)
        Me.lblInfoProcessUnits.Name = "lblInfoProcessUnits"
        Me.lblInfoProcessUnits.Size = New System.Drawing.Size(108, 16)
        Me.lblInfoProcessUnits.TabIndex = 345
        Me.lblInfoProcessUnits.Text = "Process Units:"
        Me.lblInfoProcessUnits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblInfoProcessRange
        '
        Me.LblInfoProcessRange.AutoSize = True
        Me.LblInfoProcessRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfoProcessRange.ForeColor = System.Drawing.Color.Black
        Me.LblInfoProcessRange.Location = New System.Drawing.Point(340, 43)
        Me.LblInfoProcessRange.Name = "LblInfoProcessRange"
        Me.LblInfoProcessRange.Size = New System.Drawing.Size(69, 16)
        Me.LblInfoProcessRange.TabIndex = 344
        Me.LblInfoProcessRange.Text = "Process:"
        Me.LblInfoProcessRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelScaling
        '
        Me.PanelScaling.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelScaling.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelScaling.Controls.Add(Me.lblOhmsNote)
        Me.PanelScaling.Controls.Add(Me.lblPreProcess_1)
        Me.PanelScaling.Controls.Add(Me.lblTwoPointScale)
        Me.PanelScaling.Controls.Add(Me.lblLowScalePoint)
        Me.PanelScaling.Controls.Add(Me.lblHighScalePoint)
        Me.PanelScaling.Controls.Add(Me.ProfileInHi)
        Me.PanelScaling.Controls.Add(Me.ProfileInLo)
        Me.PanelScaling.Controls.Add(Me.LblProfileInUnits)
        Me.PanelScaling.Controls.Add(Me.Panel15)
        Me.PanelScaling.Location = New System.Drawing.Point(3, 65)
        Me.PanelScaling.Name = "PanelScaling"
        Me.PanelScaling.Size = New System.Drawing.Size(551, 90)
        Me.PanelScaling.TabIndex = 342
        '
        'lblOhmsNote
        '
        Me.lblOhmsNote.AutoSize = True
        Me.lblOhmsNote.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOhmsNote.Location = New System.Drawing.Point(136, 2)
        Me.lblOhmsNote.Name = "lblOhmsNote"
        Me.lblOhmsNote.Size = New System.Drawing.Size(261, 16)
        Me.lblOhmsNote.TabIndex = 344
        Me.lblOhmsNote.Text = "Minimum measurement ≈ 10 Ohms "
        '
        'lblPreProcess_1
        '
        Me.lblPreProcess_1.AutoSize = True
        Me.lblPreProcess_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreProcess_1.Location = New System.Drawing.Point(139, 18)
        Me.lblPreProcess_1.Name = "lblPreProcess_1"
        Me.lblPreProcess_1.Size = New System.Drawing.Size(82, 16)
        Me.lblPreProcess_1.TabIndex = 342
        Me.lblPreProcess_1.Text = "Pre Process"
        '
        'lblTwoPointScale
        '
        Me.lblTwoPointScale.AutoSize = True
        Me.lblTwoPointScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTwoPointScale.ForeColor = System.Drawing.Color.Black
        Me.lblTwoPointScale.Location = New System.Drawing.Point(3, 5)
        Me.lblTwoPointScale.Name = "lblTwoPointScale"
        Me.lblTwoPointScale.Size = New System.Drawing.Size(124, 16)
        Me.lblTwoPointScale.TabIndex = 341
        Me.lblTwoPointScale.Text = "Two Point Scale:"
        '
        'lblLowScalePoint
        '
        Me.lblLowScalePoint.AutoSize = True
        Me.lblLowScalePoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowScalePoint.Location = New System.Drawing.Point(3, 39)
        Me.lblLowScalePoint.Name = "lblLowScalePoint"
        Me.lblLowScalePoint.Size = New System.Drawing.Size(106, 16)
        Me.lblLowScalePoint.TabIndex = 335
        Me.lblLowScalePoint.Text = "Low Scale Point:"
        '
        'lblHighScalePoint
        '
        Me.lblHighScalePoint.AutoSize = True
        Me.lblHighScalePoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighScalePoint.Location = New System.Drawing.Point(3, 63)
        Me.lblHighScalePoint.Name = "lblHighScalePoint"
        Me.lblHighScalePoint.Size = New System.Drawing.Size(110, 16)
        Me.lblHighScalePoint.TabIndex = 336
        Me.lblHighScalePoint.Text = "High Scale Point:"
        '
        'ProfileInHi
        '
        Me.ProfileInHi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileInHi.DecimalPlaces = 2
        Me.ProfileInHi.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileInHi.ForeColor = System.Drawing.Color.Blue
        Me.ProfileInHi.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ProfileInHi.Location = New System.Drawing.Point(142, 61)
        Me.ProfileInHi.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.ProfileInHi.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.ProfileInHi.Name = "ProfileInHi"
        Me.ProfileInHi.Size = New System.Drawing.Size(111, 22)
        Me.ProfileInHi.TabIndex = 340
        Me.ProfileInHi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileInHi.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'ProfileInLo
        '
        Me.ProfileInLo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileInLo.DecimalPlaces = 2
        Me.ProfileInLo.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileInLo.ForeColor = System.Drawing.Color.Blue
        Me.ProfileInLo.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.ProfileInLo.Location = New System.Drawing.Point(142, 37)
        Me.ProfileInLo.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.ProfileInLo.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.ProfileInLo.Name = "ProfileInLo"
        Me.ProfileInLo.Size = New System.Drawing.Size(111, 22)
        Me.ProfileInLo.TabIndex = 339
        Me.ProfileInLo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblProfileInUnits
        '
        Me.LblProfileInUnits.AutoSize = True
        Me.LblProfileInUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProfileInUnits.ForeColor = System.Drawing.Color.Black
        Me.LblProfileInUnits.Location = New System.Drawing.Point(232, 18)
        Me.LblProfileInUnits.Name = "LblProfileInUnits"
        Me.LblProfileInUnits.Size = New System.Drawing.Size(21, 16)
        Me.LblProfileInUnits.TabIndex = 334
        Me.LblProfileInUnits.Text = "°C"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel15.Controls.Add(Me.lblPVUnits)
        Me.Panel15.Controls.Add(Me.ProfileOutHi)
        Me.Panel15.Controls.Add(Me.ProfileOutLo)
        Me.Panel15.Controls.Add(Me.lblProcessVariable_1)
        Me.Panel15.Controls.Add(Me.Label33)
        Me.Panel15.Controls.Add(Me.Label31)
        Me.Panel15.Location = New System.Drawing.Point(272, 3)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(266, 83)
        Me.Panel15.TabIndex = 335
        '
        'lblPVUnits
        '
        Me.lblPVUnits.AutoSize = True
        Me.lblPVUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPVUnits.ForeColor = System.Drawing.Color.Black
        Me.lblPVUnits.Location = New System.Drawing.Point(178, 15)
        Me.lblPVUnits.Name = "lblPVUnits"
        Me.lblPVUnits.Size = New System.Drawing.Size(21, 16)
        Me.lblPVUnits.TabIndex = 345
        Me.lblPVUnits.Text = "°C"
        '
        'ProfileOutHi
        '
        Me.ProfileOutHi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutHi.DecimalPlaces = 2
        Me.ProfileOutHi.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutHi.ForeColor = System.Drawing.Color.Crimson
        Me.ProfileOutHi.Location = New System.Drawing.Point(65, 58)
        Me.ProfileOutHi.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProfileOutHi.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.ProfileOutHi.Name = "ProfileOutHi"
        Me.ProfileOutHi.Size = New System.Drawing.Size(126, 22)
        Me.ProfileOutHi.TabIndex = 344
        Me.ProfileOutHi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProfileOutHi.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'ProfileOutLo
        '
        Me.ProfileOutLo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProfileOutLo.DecimalPlaces = 2
        Me.ProfileOutLo.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfileOutLo.ForeColor = System.Drawing.Color.Crimson
        Me.ProfileOutLo.Location = New System.Drawing.Point(65, 34)
        Me.ProfileOutLo.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ProfileOutLo.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.ProfileOutLo.Name = "ProfileOutLo"
        Me.ProfileOutLo.Size = New System.Drawing.Size(126, 22)
        Me.ProfileOutLo.TabIndex = 343
        Me.ProfileOutLo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblProcessVariable_1
        '
        Me.lblProcessVariable_1.AutoSize = True
        Me.lblProcessVariable_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessVariable_1.ForeColor = System.Drawing.Color.Black
        Me.lblProcessVariable_1.Location = New System.Drawing.Point(62, 15)
        Me.lblProcessVariable_1.Name = "lblProcessVariable_1"
        Me.lblProcessVariable_1.Size = New System.Drawing.Size(112, 16)
        Me.lblProcessVariable_1.TabIndex = 342
        Me.lblProcessVariable_1.Text = "Process Variable"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(17, 60)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(15, 16)
        Me.Label33.TabIndex = 338
        Me.Label33.Text = "="
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(17, 36)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(15, 16)
        Me.Label31.TabIndex = 337
        Me.Label31.Text = "="
        '
        'lblsensorrange_profile
        '
        Me.lblsensorrange_profile.AutoSize = True
        Me.lblsensorrange_profile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsensorrange_profile.ForeColor = System.Drawing.Color.Black
        Me.lblsensorrange_profile.Location = New System.Drawing.Point(7, 43)
        Me.lblsensorrange_profile.Name = "lblsensorrange_profile"
        Me.lblsensorrange_profile.Size = New System.Drawing.Size(97, 16)
        Me.lblsensorrange_profile.TabIndex = 341
        Me.lblsensorrange_profile.Text = "Pre Process:"
        Me.lblsensorrange_profile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CboPVUnits
        '
        Me.CboPVUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboPVUnits.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub


End Class
