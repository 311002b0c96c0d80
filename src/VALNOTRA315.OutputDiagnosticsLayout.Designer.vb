Partial Class VALNOTRA315
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(15, 16)
        Label33.TabIndex = 338
        Label33.Text = "="
        '
        'Label31
        '
        Label31.AutoSize = True
        Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label31.Location = New System.Drawing.Point(17, 36)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(15, 16)
        Label31.TabIndex = 337
        Label31.Text = "="
        '
        'lblsensorrange_profile
        '
        lblsensorrange_profile.AutoSize = True
        lblsensorrange_profile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblsensorrange_profile.ForeColor = System.Drawing.Color.Black
        lblsensorrange_profile.Location = New System.Drawing.Point(5, 36)
        lblsensorrange_profile.Name = "lblsensorrange_profile"
        lblsensorrange_profile.Size = New System.Drawing.Size(97, 16)
        lblsensorrange_profile.TabIndex = 341
        lblsensorrange_profile.Text = "Pre Process:"
        lblsensorrange_profile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CboPVUnits
        '
        CboPVUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CboPVUnits.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CboPVUnits.Items.AddRange(New Object() {"", " inH2O", " inHg" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " ftH2O" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "mmH2O" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "mmHg" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "psi" & Global.Microsoft.VisualBasic.ChrW(9) & "    ", "bars" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "mbar" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "g/sqcm" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "kg/sqcm" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "Pa" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "kPa" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "torr" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "Atmosph           ", "Cuft/min" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "gal/min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "L/min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", " Impgal/min       ", " Cum/h              " & Global.Microsoft.VisualBasic.ChrW(9), "ft/s" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "m/s                   ", "gals/s" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "MMgal/d            ", " L/s                       ", "ML/d                   ", "Cuft/s" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " Cuft/d" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "Cum/s" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " Cum/d               ", " Impgal/h          ", "Impgal/d            ", " Deg C" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " Deg F" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " Deg R" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "Kelvin" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "mV" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "ohms" & Global.Microsoft.VisualBasic.ChrW(9) & "       " & Global.Microsoft.VisualBasic.ChrW(9), "Hz" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " mA                    ", "gal  " & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " L" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " Impgal" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "Cum" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "ft" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " m" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "bbl     " & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "in " & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "cm" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "mm" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", " s      " & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "h " & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "d                        ", "cSt" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "cP" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "uMho " & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "%" & Global.Microsoft.VisualBasic.ChrW(9) & "    ", "V" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "pH" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "g" & Global.Microsoft.VisualBasic.ChrW(9) & "     ", "kg" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "Met Ton" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "lb" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "STon" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "LTon" & Global.Microsoft.VisualBasic.ChrW(9) & "      ", "mS/cm" & Global.Microsoft.VisualBasic.ChrW(9) & " ", "uS/cm", "N" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "Nm" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "g/s" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "g/min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "g/h" & Global.Microsoft.VisualBasic.ChrW(9) & "      ", "kg/s" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "kg/min", "kg/h", "kg/d", "Met Ton/min", "Met Ton/h", "Met Ton/d", "lb/s" & Global.Microsoft.VisualBasic.ChrW(9), "lb/min", "lb/h", "lb/d", "STon/min", "STon/h", "STon/d", "LTon/h", "LTon/d", "datherm", "SGU", "g/Cucm", "kg/Cum", "lb/gal", "lb/Cuft", "g/mL", "kg/L", "g/L", "lb/Cuin", "STon/Cutd", "degTwad", "degBrix", "degBaum hv", "degBaum lt", "degAPI", "% sol-wt", "% sol-vol", "degBall", "proof/vol", "proof/mass", "bush", "Cuyd", "Cuft", "Cuin", "in/s", "in/min", "ft/min", "deg/s", "rev/s", "rpm", "m/h", "NmlCum/h", "NmlL/h", "StdCuft/min", "bbl(liq)", "Cuft/hr", "Cum/min", "bbl/s", "bbl/m", "bbl/h", "bbl/d", "gal/h", "impgal/s", "L/h", "ppm", "Mcal/h", "Mj/h", "Btu/h", "deg", "rad", "inH2O @ 60°C", "ug/L", "ug/Cum", "%Cs", "Vol%", "% Stm Quad", "ft.in 16", "Cuft/Lb", "pF", "mL/L", "uL/L", "% plato", "% LEL", "Mcal", "KO", "MJ", "Btu", "NmlCum", "Nm/L", "StdCuft", "ppb", "gal/d", "hL", "MPa", "inH2O @ 4°C", "mmH2O @ 4°C", "Not Used", "None", "UnKnown", "Spcl", "uV", "", "", ""})
        CboPVUnits.Location = New System.Drawing.Point(481, 6)
        CboPVUnits.Name = "CboPVUnits"
        CboPVUnits.Size = New System.Drawing.Size(154, 23)
        CboPVUnits.TabIndex = 333
        '
        'DataGridChannel
        '
        DataGridChannel.AllowUserToAddRows = False
        DataGridChannel.AllowUserToDeleteRows = False
        DataGridChannel.AllowUserToResizeColumns = False
        DataGridChannel.AllowUserToResizeRows = False
        DataGridChannel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridChannel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridChannel.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridChannel.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridChannel.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.NullValue = Nothing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridChannel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridChannel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridChannel.Location = New System.Drawing.Point(666, 1)
        DataGridChannel.Name = "DataGridChannel"
        DataGridChannel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridChannel.RowsDefaultCellStyle = DataGridViewCellStyle2
        DataGridChannel.Size = New System.Drawing.Size(260, 221)
        DataGridChannel.TabIndex = 338
        '
        'Output
        '
        Output.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Output.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Output.Controls.Add(Me.Panel10)
        Output.Controls.Add(Me.Panel4)
        Output.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Output.Location = New System.Drawing.Point(4, 28)
        Output.Name = "Output"
        Output.Size = New System.Drawing.Size(946, 229)
        Output.TabIndex = 2
        Output.Text = "mA Output "
        '
        'Panel10
        '
        Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel10.Controls.Add(Me.CheckBoxNamur43)
        Panel10.Controls.Add(Me.Panel_Loop_output)
        Panel10.Controls.Add(Me.lbl4to20mASignal)
        Panel10.Controls.Add(Me.lblLoopEnabled)
        Panel10.Location = New System.Drawing.Point(339, 6)
        Panel10.Name = "Panel10"
        Panel10.Size = New System.Drawing.Size(595, 210)
        Panel10.TabIndex = 358
        '
        'Panel_Loop_output
        '
        Panel_Loop_output.Controls.Add(Me.Trim20mA)
        Panel_Loop_output.Controls.Add(Me.Start_20mA_Trim)
        Panel_Loop_output.Controls.Add(Me.HighTrimApplied)
        Panel_Loop_output.Controls.Add(Me.Trim4mA)
        Panel_Loop_output.Controls.Add(Me.LowTrimApplied)
        Panel_Loop_output.Controls.Add(Me.Panel_Loop_Range)
        Panel_Loop_output.Controls.Add(Me.mATrimLbl2)
        Panel_Loop_output.Controls.Add(Me.Start_4mA_Trim)
        Panel_Loop_output.Controls.Add(Me.Panel_Loop_Preset)
        Panel_Loop_output.Controls.Add(Me.TrimOutLow)
        Panel_Loop_output.Controls.Add(Me.mATrimLbl1)
        Panel_Loop_output.Controls.Add(Me.ResetTrim)
        Panel_Loop_output.Controls.Add(Me.lblDACTrim)
        Panel_Loop_output.Controls.Add(Me.TrimOutHigh)
        Panel_Loop_output.Location = New System.Drawing.Point(3, 43)
        Panel_Loop_output.Name = "Panel_Loop_output"
        Panel_Loop_output.Size = New System.Drawing.Size(587, 162)
        Panel_Loop_output.TabIndex = 368
        '
        'Trim20mA
        '
        Trim20mA.BackColor = System.Drawing.Color.Gainsboro
        Trim20mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Trim20mA.Location = New System.Drawing.Point(334, 131)
        Trim20mA.Name = "Trim20mA"
        Trim20mA.Size = New System.Drawing.Size(82, 21)
        Trim20mA.TabIndex = 369
        Trim20mA.Text = "Trim"
        Trim20mA.UseVisualStyleBackColor = False
        '
        'Start_20mA_Trim
        '
        Start_20mA_Trim.BackColor = System.Drawing.Color.Gainsboro
        Start_20mA_Trim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Start_20mA_Trim.Location = New System.Drawing.Point(15, 130)
        Start_20mA_Trim.Name = "Start_20mA_Trim"
        Start_20mA_Trim.Size = New System.Drawing.Size(82, 24)
        Start_20mA_Trim.TabIndex = 378
        Start_20mA_Trim.Text = "Trim 20 mA"
        Start_20mA_Trim.UseVisualStyleBackColor = False
        '
        'HighTrimApplied
        '
        HighTrimApplied.AutoSize = True
        HighTrimApplied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        HighTrimApplied.Location = New System.Drawing.Point(417, 134)
        HighTrimApplied.Name = "HighTrimApplied"
        HighTrimApplied.Size = New System.Drawing.Size(113, 16)
        HighTrimApplied.TabIndex = 372
        HighTrimApplied.Text = "High trim Applied:"
        '
        'Trim4mA
        '
        Trim4mA.BackColor = System.Drawing.Color.Gainsboro
        Trim4mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Trim4mA.Location = New System.Drawing.Point(334, 103)
        Trim4mA.Name = "Trim4mA"
        Trim4mA.Size = New System.Drawing.Size(82, 22)
        Trim4mA.TabIndex = 368
        Trim4mA.Text = "Trim"
        Trim4mA.UseVisualStyleBackColor = False
        '
        'LowTrimApplied
        '
        LowTrimApplied.AutoSize = True
        LowTrimApplied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        LowTrimApplied.Location = New System.Drawing.Point(417, 107)
        LowTrimApplied.Name = "LowTrimApplied"
        LowTrimApplied.Size = New System.Drawing.Size(109, 16)
        LowTrimApplied.TabIndex = 371
        LowTrimApplied.Text = "Low trim Applied:"
        '
        'Panel_Loop_Range
        '
        Panel_Loop_Range.Controls.Add(Me.lblBurnoutValues)
        Panel_Loop_Range.Controls.Add(Me.lblOutputCurrentLimits)
        Panel_Loop_Range.Controls.Add(Me.MinLoopCurrent)
        Panel_Loop_Range.Controls.Add(Me.lblLow)
        Panel_Loop_Range.Controls.Add(Me.lblHigh)
        Panel_Loop_Range.Controls.Add(Me.MaxLoopCurrent)
        Panel_Loop_Range.Location = New System.Drawing.Point(8, 41)
        Panel_Loop_Range.Name = "Panel_Loop_Range"
        Panel_Loop_Range.Size = New System.Drawing.Size(574, 33)
        Panel_Loop_Range.TabIndex = 368
        '
        'lblBurnoutValues
        '
        lblBurnoutValues.AutoSize = True
        lblBurnoutValues.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblBurnoutValues.Location = New System.Drawing.Point(462, 9)
        lblBurnoutValues.Name = "lblBurnoutValues"
        lblBurnoutValues.Size = New System.Drawing.Size(107, 16)
        lblBurnoutValues.TabIndex = 371
        lblBurnoutValues.Text = "Burnout Values"
        '
        'lblOutputCurrentLimits
        '
        lblOutputCurrentLimits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOutputCurrentLimits.Location = New System.Drawing.Point(4, 8)
        lblOutputCurrentLimits.Name = "lblOutputCurrentLimits"
        lblOutputCurrentLimits.Size = New System.Drawing.Size(206, 20)
        lblOutputCurrentLimits.TabIndex = 347
        lblOutputCurrentLimits.Text = "Output Current Limits (mA):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'MinLoopCurrent
        '
        MinLoopCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        MinLoopCurrent.DecimalPlaces = 3
        MinLoopCurrent.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MinLoopCurrent.ForeColor = System.Drawing.Color.Green
        MinLoopCurrent.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        MinLoopCurrent.Location = New System.Drawing.Point(251, 6)
        MinLoopCurrent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        MinLoopCurrent.Maximum = New Decimal(New Integer() {40, 0, 0, 65536})
        MinLoopCurrent.Minimum = New Decimal(New Integer() {35, 0, 0, 65536})
        MinLoopCurrent.Name = "MinLoopCurrent"
        MinLoopCurrent.Size = New System.Drawing.Size(74, 22)
        MinLoopCurrent.TabIndex = 346
        MinLoopCurrent.Value = New Decimal(New Integer() {35, 0, 0, 65536})
        '
        'lblLow
        '
        lblLow.AutoSize = True
        lblLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        lblLow.Location = New System.Drawing.Point(209, 9)
        lblLow.Name = "lblLow"
        lblLow.Size = New System.Drawing.Size(35, 16)
        lblLow.TabIndex = 350
        lblLow.Text = "Low:"
        '
        'lblHigh
        '
        lblHigh.AutoSize = True
        lblHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        lblHigh.Location = New System.Drawing.Point(336, 9)
        lblHigh.Name = "lblHigh"
        lblHigh.Size = New System.Drawing.Size(39, 16)
        lblHigh.TabIndex = 352
        lblHigh.Text = "High:"
        '
        'MaxLoopCurrent
        '
        MaxLoopCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        MaxLoopCurrent.DecimalPlaces = 3
        MaxLoopCurrent.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MaxLoopCurrent.ForeColor = System.Drawing.Color.Green
        MaxLoopCurrent.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        MaxLoopCurrent.Location = New System.Drawing.Point(381, 7)
        MaxLoopCurrent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        MaxLoopCurrent.Maximum = New Decimal(New Integer() {230, 0, 0, 65536})
        MaxLoopCurrent.Minimum = New Decimal(New Integer() {200, 0, 0, 65536})
        MaxLoopCurrent.Name = "MaxLoopCurrent"
        MaxLoopCurrent.Size = New System.Drawing.Size(75, 22)
        MaxLoopCurrent.TabIndex = 351
        MaxLoopCurrent.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        '
        'mATrimLbl2
        '
        mATrimLbl2.AutoSize = True
        mATrimLbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        mATrimLbl2.Location = New System.Drawing.Point(106, 131)
        mATrimLbl2.Name = "mATrimLbl2"
        mATrimLbl2.Size = New System.Drawing.Size(139, 16)
        mATrimLbl2.TabIndex = 363
        mATrimLbl2.Text = "Enter Actual Loop mA:"
        '
        'Start_4mA_Trim
        '
        Start_4mA_Trim.BackColor = System.Drawing.Color.Gainsboro
        Start_4mA_Trim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Start_4mA_Trim.Location = New System.Drawing.Point(15, 100)
        Start_4mA_Trim.Name = "Start_4mA_Trim"
        Start_4mA_Trim.Size = New System.Drawing.Size(82, 24)
        Start_4mA_Trim.TabIndex = 377
        Start_4mA_Trim.Text = "Trim 4 mA"
        Start_4mA_Trim.UseVisualStyleBackColor = False
        '
        'Panel_Loop_Preset
        '
        Panel_Loop_Preset.Controls.Add(Me.PresetOutputValue)
        Panel_Loop_Preset.Controls.Add(Me.PresetOutputcheckBox)
        Panel_Loop_Preset.Location = New System.Drawing.Point(8, 3)
        Panel_Loop_Preset.Name = "Panel_Loop_Preset"
        Panel_Loop_Preset.Size = New System.Drawing.Size(519, 32)
        Panel_Loop_Preset.TabIndex = 356
        '
        'PresetOutputValue
        '
        PresetOutputValue.BackColor = System.Drawing.Color.White
        PresetOutputValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PresetOutputValue.DecimalPlaces = 3
        PresetOutputValue.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PresetOutputValue.ForeColor = System.Drawing.Color.Green
        PresetOutputValue.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        PresetOutputValue.Location = New System.Drawing.Point(381, 4)
        PresetOutputValue.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        PresetOutputValue.Maximum = New Decimal(New Integer() {230, 0, 0, 65536})
        PresetOutputValue.Minimum = New Decimal(New Integer() {35, 0, 0, 65536})
        PresetOutputValue.Name = "PresetOutputValue"
        PresetOutputValue.Size = New System.Drawing.Size(75, 22)
        PresetOutputValue.TabIndex = 334
        PresetOutputValue.Value = New Decimal(New Integer() {120, 0, 0, 65536})
        '
        'PresetOutputcheckBox
        '
        PresetOutputcheckBox.AutoSize = True
        PresetOutputcheckBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PresetOutputcheckBox.Location = New System.Drawing.Point(7, 5)
        PresetOutputcheckBox.Name = "PresetOutputcheckBox"
        PresetOutputcheckBox.Size = New System.Drawing.Size(307, 20)
        PresetOutputcheckBox.TabIndex = 335
        PresetOutputcheckBox.Text = "Fixed loop mA  (Note Resets on power up)"
        PresetOutputcheckBox.UseVisualStyleBackColor = True
        '
        'TrimOutLow
        '
        TrimOutLow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TrimOutLow.DecimalPlaces = 3
        TrimOutLow.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TrimOutLow.ForeColor = System.Drawing.Color.Green
        TrimOutLow.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        TrimOutLow.Location = New System.Drawing.Point(253, 103)
        TrimOutLow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        TrimOutLow.Maximum = New Decimal(New Integer() {45, 0, 0, 65536})
        TrimOutLow.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        TrimOutLow.Name = "TrimOutLow"
        TrimOutLow.Size = New System.Drawing.Size(75, 22)
        TrimOutLow.TabIndex = 361
        TrimOutLow.Value = New Decimal(New Integer() {40, 0, 0, 65536})
        '
        'mATrimLbl1
        '
        mATrimLbl1.AutoSize = True
        mATrimLbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        mATrimLbl1.Location = New System.Drawing.Point(106, 105)
        mATrimLbl1.Name = "mATrimLbl1"
        mATrimLbl1.Size = New System.Drawing.Size(139, 16)
        mATrimLbl1.TabIndex = 367
        mATrimLbl1.Text = "Enter Actual Loop mA:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ResetTrim
        '
        ResetTrim.BackColor = System.Drawing.Color.Gainsboro
        ResetTrim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ResetTrim.Location = New System.Drawing.Point(530, 105)
        ResetTrim.Name = "ResetTrim"
        ResetTrim.Size = New System.Drawing.Size(51, 47)
        ResetTrim.TabIndex = 370
        ResetTrim.Text = "Clear Trim"
        ResetTrim.UseVisualStyleBackColor = False
        '
        'lblDACTrim
        '
        lblDACTrim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDACTrim.Location = New System.Drawing.Point(12, 80)
        lblDACTrim.Name = "lblDACTrim"
        lblDACTrim.Size = New System.Drawing.Size(139, 20)
        lblDACTrim.TabIndex = 358
        lblDACTrim.Text = "DAC Trim:"
        '
        'TrimOutHigh
        '
        TrimOutHigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TrimOutHigh.DecimalPlaces = 3
        TrimOutHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TrimOutHigh.ForeColor = System.Drawing.Color.Green
        TrimOutHigh.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        TrimOutHigh.Location = New System.Drawing.Point(251, 129)
        TrimOutHigh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        TrimOutHigh.Maximum = New Decimal(New Integer() {205, 0, 0, 65536})
        TrimOutHigh.Minimum = New Decimal(New Integer() {195, 0, 0, 65536})
        TrimOutHigh.Name = "TrimOutHigh"
        TrimOutHigh.Size = New System.Drawing.Size(75, 22)
        TrimOutHigh.TabIndex = 364
        TrimOutHigh.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'lbl4to20mASignal
        '
        lbl4to20mASignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl4to20mASignal.ForeColor = System.Drawing.Color.Black
        lbl4to20mASignal.Location = New System.Drawing.Point(15, 0)
        lbl4to20mASignal.Name = "lbl4to20mASignal"
        lbl4to20mASignal.Size = New System.Drawing.Size(323, 20)
        lbl4to20mASignal.TabIndex = 357
        lbl4to20mASignal.Text = "(4 to 20) mA Signal:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblLoopEnabled
        '
        lblLoopEnabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblLoopEnabled.Location = New System.Drawing.Point(15, 20)
        lblLoopEnabled.Name = "lblLoopEnabled"
        lblLoopEnabled.Size = New System.Drawing.Size(464, 20)
        lblLoopEnabled.TabIndex = 354
        lblLoopEnabled.Text = "Loop Current Mode:"
        '
        'Panel4
        '
        Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel4.Controls.Add(Me.lblSeconds)
        Panel4.Controls.Add(Me.lblRangeFor4to20mASpan)
        Panel4.Controls.Add(Me.filter)
        Panel4.Controls.Add(Me.lblDampingProfileOut)
        Panel4.Controls.Add(Me.PVLow)
        Panel4.Controls.Add(Me.lblHigh20mA)
        Panel4.Controls.Add(Me.PVHigh)
        Panel4.Controls.Add(Me.lblLow4mA)
        Panel4.Controls.Add(Me.lblProfileOut)
        Panel4.Controls.Add(Me.lblPV_Out_Range_Units)
        Panel4.Location = New System.Drawing.Point(16, 6)
        Panel4.Name = "Panel4"
        Panel4.Size = New System.Drawing.Size(317, 210)
        Panel4.TabIndex = 357
        '
        'lblSeconds
        '
        lblSeconds.AutoSize = True
        lblSeconds.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblSeconds.Location = New System.Drawing.Point(243, 29)
        lblSeconds.Name = "lblSeconds"
        lblSeconds.Size = New System.Drawing.Size(64, 16)
        lblSeconds.TabIndex = 357
        lblSeconds.Text = "Seconds"
        '
        'lblRangeFor4to20mASpan
        '
        lblRangeFor4to20mASpan.AutoSize = True
        lblRangeFor4to20mASpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblRangeFor4to20mASpan.Location = New System.Drawing.Point(3, 101)
        lblRangeFor4to20mASpan.Name = "lblRangeFor4to20mASpan"
        lblRangeFor4to20mASpan.Size = New System.Drawing.Size(203, 16)
        lblRangeFor4to20mASpan.TabIndex = 356
        lblRangeFor4to20mASpan.Text = "Range for (4 to 20) mA span:"
        '
        'filter
        '
        filter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        filter.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        filter.ForeColor = System.Drawing.Color.Red
        filter.Location = New System.Drawing.Point(137, 27)
        filter.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        filter.Name = "filter"
        filter.Size = New System.Drawing.Size(100, 22)
        filter.TabIndex = 354
        filter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDampingProfileOut
        '
        lblDampingProfileOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDampingProfileOut.ForeColor = System.Drawing.Color.Black
        lblDampingProfileOut.Location = New System.Drawing.Point(3, 8)
        lblDampingProfileOut.Name = "lblDampingProfileOut"
        lblDampingProfileOut.Size = New System.Drawing.Size(295, 20)
        lblDampingProfileOut.TabIndex = 355
        lblDampingProfileOut.Text = "Damping Profile Out (Process Variable):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PVLow
        '
        PVLow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PVLow.DecimalPlaces = 1
        PVLow.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PVLow.ForeColor = System.Drawing.Color.Crimson
        PVLow.Location = New System.Drawing.Point(137, 136)
        PVLow.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        PVLow.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        PVLow.Name = "PVLow"
        PVLow.Size = New System.Drawing.Size(123, 22)
        PVLow.TabIndex = 340
        PVLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        PVLow.Value = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        '
        'lblHigh20mA
        '
        lblHigh20mA.AutoSize = True
        lblHigh20mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblHigh20mA.Location = New System.Drawing.Point(3, 174)
        lblHigh20mA.Name = "lblHigh20mA"
        lblHigh20mA.Size = New System.Drawing.Size(87, 16)
        lblHigh20mA.TabIndex = 353
        lblHigh20mA.Text = "High (20 mA):"
        '
        'PVHigh
        '
        PVHigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PVHigh.DecimalPlaces = 1
        PVHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PVHigh.ForeColor = System.Drawing.Color.Crimson
        PVHigh.Location = New System.Drawing.Point(137, 173)
        PVHigh.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        PVHigh.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        PVHigh.Name = "PVHigh"
        PVHigh.Size = New System.Drawing.Size(123, 22)
        PVHigh.TabIndex = 341
        PVHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        PVHigh.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblLow4mA
        '
        lblLow4mA.AutoSize = True
        lblLow4mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblLow4mA.Location = New System.Drawing.Point(3, 142)
        lblLow4mA.Name = "lblLow4mA"
        lblLow4mA.Size = New System.Drawing.Size(79, 16)
        lblLow4mA.TabIndex = 339
        lblLow4mA.Text = "Low  (4 mA):"
        '
        'lblProfileOut
        '
        lblProfileOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblProfileOut.ForeColor = System.Drawing.Color.Black
        lblProfileOut.Location = New System.Drawing.Point(3, 58)
        lblProfileOut.Name = "lblProfileOut"
        lblProfileOut.Size = New System.Drawing.Size(234, 20)
        lblProfileOut.TabIndex = 338
        lblProfileOut.Text = "Output (Process Variable) Units:"
        '
        'lblPV_Out_Range_Units
        '
        lblPV_Out_Range_Units.AutoSize = True
        lblPV_Out_Range_Units.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        lblPV_Out_Range_Units.ForeColor = System.Drawing.Color.Black
        lblPV_Out_Range_Units.Location = New System.Drawing.Point(243, 58)
        lblPV_Out_Range_Units.Name = "lblPV_Out_Range_Units"
        lblPV_Out_Range_Units.Size = New System.Drawing.Size(21, 16)
        lblPV_Out_Range_Units.TabIndex = 345
        lblPV_Out_Range_Units.Text = "°C"
        '
        'Diagnostics
        '
        Diagnostics.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Diagnostics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Diagnostics.Controls.Add(Me.Panel17)
        Diagnostics.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Diagnostics.Location = New System.Drawing.Point(4, 28)
        Diagnostics.Name = "Diagnostics"
        Diagnostics.Size = New System.Drawing.Size(946, 229)
        Diagnostics.TabIndex = 8
        Diagnostics.Text = "Diagnostics"
        '
        'Panel17
        '
        Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel17.Controls.Add(Me.TxtMaxPV)
        Panel17.Controls.Add(Me.TxtMinPV)
        Panel17.Controls.Add(Me.SaveAllDataToPC)
        Panel17.Controls.Add(Me.LblCalDate)
        Panel17.Controls.Add(Me.ButtonResetCalDate)
        Panel17.Controls.Add(Me.ButtonResetOperationData)
        Panel17.Controls.Add(Me.lblCalibration)
        Panel17.Controls.Add(Me.txtCalBy)
        Panel17.Controls.Add(Me.lblCalBy)
        Panel17.Controls.Add(Me.txtCalCertNumber)
        Panel17.Controls.Add(Me.lblCalCertNumber)
        Panel17.Controls.Add(Me.lblCalDate_1)
        Panel17.Controls.Add(Me.lblHistoryUnits)
        Panel17.Controls.Add(Me.lblMinPvValue)
        Panel17.Controls.Add(Me.lblMaxPvValue)
        Panel17.Controls.Add(Me.TxtOperationTime)
        Panel17.Controls.Add(Me.lblOperationFromCalibration)
        Panel17.Controls.Add(Me.lblOperationTimeFromManufacture)
        Panel17.Controls.Add(Me.lblOperationData)
        Panel17.Controls.Add(Me.TxtTotalOperationTime)
        Panel17.Controls.Add(Me.ButtonReadHistory)
        Panel17.Controls.Add(Me.Panel32)
        Panel17.Location = New System.Drawing.Point(8, 3)
        Panel17.Name = "Panel17"
        Panel17.Size = New System.Drawing.Size(927, 221)
        Panel17.TabIndex = 346
        '
        'TxtMaxPV
        '
        TxtMaxPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        TxtMaxPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtMaxPV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtMaxPV.ForeColor = System.Drawing.Color.Black
        TxtMaxPV.Location = New System.Drawing.Point(580, 35)
        TxtMaxPV.Name = "TxtMaxPV"
        TxtMaxPV.ReadOnly = True
        TxtMaxPV.Size = New System.Drawing.Size(137, 22)
        TxtMaxPV.TabIndex = 353
        TxtMaxPV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMinPV
        '
        TxtMinPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        TxtMinPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtMinPV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtMinPV.ForeColor = System.Drawing.Color.Black
        TxtMinPV.Location = New System.Drawing.Point(228, 35)
        TxtMinPV.Name = "TxtMinPV"
        TxtMinPV.ReadOnly = True
        TxtMinPV.Size = New System.Drawing.Size(137, 22)
        TxtMinPV.TabIndex = 352
        TxtMinPV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SaveAllDataToPC
        '
        SaveAllDataToPC.BackColor = System.Drawing.SystemColors.Control
        SaveAllDataToPC.Location = New System.Drawing.Point(812, 154)
        SaveAllDataToPC.Name = "SaveAllDataToPC"
        SaveAllDataToPC.Size = New System.Drawing.Size(109, 60)
        SaveAllDataToPC.TabIndex = 390
        SaveAllDataToPC.Text = "Save Transducer Data to File"
        SaveAllDataToPC.UseVisualStyleBackColor = False
        '
        'LblCalDate
        '
        LblCalDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        LblCalDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblCalDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblCalDate.ForeColor = System.Drawing.Color.Black
        LblCalDate.Location = New System.Drawing.Point(113, 154)
        LblCalDate.Name = "LblCalDate"
        LblCalDate.ReadOnly = True
        LblCalDate.Size = New System.Drawing.Size(106, 22)
        LblCalDate.TabIndex = 389
        LblCalDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonResetCalDate
        '
        ButtonResetCalDate.BackColor = System.Drawing.Color.LemonChiffon
        ButtonResetCalDate.Location = New System.Drawing.Point(546, 154)
        ButtonResetCalDate.Name = "ButtonResetCalDate"
        ButtonResetCalDate.Size = New System.Drawing.Size(111, 60)
        ButtonResetCalDate.TabIndex = 388
        ButtonResetCalDate.Text = "Set Calibration Data"
        ButtonResetCalDate.UseVisualStyleBackColor = False
        '
        'ButtonResetOperationData
        '
        ButtonResetOperationData.BackColor = System.Drawing.Color.LemonChiffon
        ButtonResetOperationData.Location = New System.Drawing.Point(673, 3)
        ButtonResetOperationData.Name = "ButtonResetOperationData"
        ButtonResetOperationData.Size = New System.Drawing.Size(248, 28)
        ButtonResetOperationData.TabIndex = 387
        ButtonResetOperationData.Text = "Reset Max / Min"
        ButtonResetOperationData.UseVisualStyleBackColor = False
        '
        'lblCalibration
        '
        lblCalibration.BackColor = System.Drawing.Color.Transparent
        lblCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCalibration.ForeColor = System.Drawing.Color.Black
        lblCalibration.Location = New System.Drawing.Point(1, 107)
        lblCalibration.Name = "lblCalibration"
        lblCalibration.Size = New System.Drawing.Size(108, 20)
        lblCalibration.TabIndex = 386
        lblCalibration.Text = "Calibration:"
        '
        'txtCalBy
        '
        txtCalBy.BackColor = System.Drawing.Color.White
        txtCalBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtCalBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCalBy.ForeColor = System.Drawing.Color.Black
        txtCalBy.Location = New System.Drawing.Point(340, 192)
        txtCalBy.MaxLength = 16
        txtCalBy.Name = "txtCalBy"
        txtCalBy.Size = New System.Drawing.Size(200, 22)
        txtCalBy.TabIndex = 385
        txtCalBy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCalBy
        '
        lblCalBy.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(243, Byte), Integer))
        lblCalBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCalBy.Location = New System.Drawing.Point(231, 194)
        lblCalBy.Name = "lblCalBy"
        lblCalBy.Size = New System.Drawing.Size(103, 20)
        lblCalBy.TabIndex = 384
        lblCalBy.Text = "Calibrated By:"
        '
        'txtCalCertNumber
        '
        txtCalCertNumber.BackColor = System.Drawing.Color.White
        txtCalCertNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtCalCertNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCalCertNumber.ForeColor = System.Drawing.Color.Black
        txtCalCertNumber.Location = New System.Drawing.Point(340, 154)
        txtCalCertNumber.MaxLength = 16
        txtCalCertNumber.Name = "txtCalCertNumber"
        txtCalCertNumber.Size = New System.Drawing.Size(200, 22)
        txtCalCertNumber.TabIndex = 383
        txtCalCertNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCalCertNumber
        '
        lblCalCertNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(243, Byte), Integer))
        lblCalCertNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCalCertNumber.Location = New System.Drawing.Point(231, 156)
        lblCalCertNumber.Name = "lblCalCertNumber"
        lblCalCertNumber.Size = New System.Drawing.Size(110, 20)
        lblCalCertNumber.TabIndex = 382
        lblCalCertNumber.Text = "Cal Cert Number:"
        '
        'lblCalDate_1
        '
        lblCalDate_1.BackColor = System.Drawing.Color.Transparent
        lblCalDate_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCalDate_1.Location = New System.Drawing.Point(1, 156)
        lblCalDate_1.Name = "lblCalDate_1"
        lblCalDate_1.Size = New System.Drawing.Size(64, 20)
        lblCalDate_1.TabIndex = 380
        lblCalDate_1.Text = "Cal Date:"
        '
        'lblHistoryUnits
        '
        lblHistoryUnits.BackColor = System.Drawing.Color.Transparent
        lblHistoryUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblHistoryUnits.ForeColor = System.Drawing.Color.Black
        lblHistoryUnits.Location = New System.Drawing.Point(734, 37)
        lblHistoryUnits.Name = "lblHistoryUnits"
        lblHistoryUnits.Size = New System.Drawing.Size(168, 20)
        lblHistoryUnits.TabIndex = 356
        lblHistoryUnits.Text = "Units   °C"
        '
        'lblMinPvValue
        '
        lblMinPvValue.BackColor = System.Drawing.Color.Transparent
        lblMinPvValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblMinPvValue.Location = New System.Drawing.Point(4, 37)
        lblMinPvValue.Name = "lblMinPvValue"
        lblMinPvValue.Size = New System.Drawing.Size(214, 20)
        lblMinPvValue.TabIndex = 355
        lblMinPvValue.Text = "Min Process Variable Value :"
        '
        'lblMaxPvValue
        '
        lblMaxPvValue.BackColor = System.Drawing.Color.Transparent
        lblMaxPvValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblMaxPvValue.Location = New System.Drawing.Point(383, 37)
        lblMaxPvValue.Name = "lblMaxPvValue"
        lblMaxPvValue.Size = New System.Drawing.Size(191, 20)
        lblMaxPvValue.TabIndex = 354
        lblMaxPvValue.Text = "Max Process Variable Value :"
        '
        'TxtOperationTime
        '
        TxtOperationTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        TxtOperationTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtOperationTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtOperationTime.ForeColor = System.Drawing.Color.Black
        TxtOperationTime.Location = New System.Drawing.Point(228, 125)
        TxtOperationTime.Name = "TxtOperationTime"
        TxtOperationTime.ReadOnly = True
        TxtOperationTime.Size = New System.Drawing.Size(489, 22)
        TxtOperationTime.TabIndex = 349
        TxtOperationTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOperationFromCalibration
        '
        lblOperationFromCalibration.BackColor = System.Drawing.Color.Transparent
        lblOperationFromCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOperationFromCalibration.Location = New System.Drawing.Point(1, 127)
        lblOperationFromCalibration.Name = "lblOperationFromCalibration"
        lblOperationFromCalibration.Size = New System.Drawing.Size(204, 20)
        lblOperationFromCalibration.TabIndex = 348
        lblOperationFromCalibration.Text = "Operation Time from Calibration:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblOperationTimeFromManufacture
        '
        lblOperationTimeFromManufacture.BackColor = System.Drawing.Color.Transparent
        lblOperationTimeFromManufacture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOperationTimeFromManufacture.Location = New System.Drawing.Point(1, 75)
        lblOperationTimeFromManufacture.Name = "lblOperationTimeFromManufacture"
        lblOperationTimeFromManufacture.Size = New System.Drawing.Size(220, 20)
        lblOperationTimeFromManufacture.TabIndex = 347
        lblOperationTimeFromManufacture.Text = "Operation Time from Manufacture:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblOperationData
        '
        lblOperationData.BackColor = System.Drawing.Color.Transparent
        lblOperationData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblOperationData.ForeColor = System.Drawing.Color.Black
        lblOperationData.Location = New System.Drawing.Point(1, 9)
        lblOperationData.Name = "lblOperationData"
        lblOperationData.Size = New System.Drawing.Size(146, 20)
        lblOperationData.TabIndex = 346
        lblOperationData.Text = "Operation Data:"
        '
        'TxtTotalOperationTime
        '
        TxtTotalOperationTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        TxtTotalOperationTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub
End Class
