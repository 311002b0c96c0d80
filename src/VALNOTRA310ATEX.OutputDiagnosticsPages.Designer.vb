Partial Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CboPVUnits.Items.AddRange(New Object() {"", " inH2O", " inHg" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " ftH2O" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "mmH2O" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "mmHg" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "psi" & Global.Microsoft.VisualBasic.ChrW(9) & "    ", "bars" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "mbar" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "g/sqcm" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "kg/sqcm" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "Pa" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "kPa" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "torr" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "Atmosph           ", "Cuft/min" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "gal/min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "L/min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", " Impgal/min       ", " Cum/h              " & Global.Microsoft.VisualBasic.ChrW(9), "ft/s" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "m/s                   ", "gals/s" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "MMgal/d            ", " L/s                       ", "ML/d                   ", "Cuft/s" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " Cuft/d" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "Cum/s" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " Cum/d               ", " Impgal/h          ", "Impgal/d            ", " Deg C" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " Deg F" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " Deg R" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "Kelvin" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "mV" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "ohms" & Global.Microsoft.VisualBasic.ChrW(9) & "       " & Global.Microsoft.VisualBasic.ChrW(9), "Hz" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " mA                    ", "gal  " & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " L" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " Impgal" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "Cum" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "ft" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", " m" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "bbl     " & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "in " & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "cm" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "mm" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", " min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", " s      " & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "h " & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "d                        ", "cSt" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "cP" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "uMho " & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "%" & Global.Microsoft.VisualBasic.ChrW(9) & "    ", "V" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "pH" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "g" & Global.Microsoft.VisualBasic.ChrW(9) & "     ", "kg" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "Met Ton" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "lb" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "STon" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "LTon" & Global.Microsoft.VisualBasic.ChrW(9) & "      ", "mS/cm" & Global.Microsoft.VisualBasic.ChrW(9) & " ", "uS/cm", "N" & Global.Microsoft.VisualBasic.ChrW(9) & "       ", "Nm" & Global.Microsoft.VisualBasic.ChrW(9) & "          ", "g/s" & Global.Microsoft.VisualBasic.ChrW(9) & "         ", "g/min" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "g/h" & Global.Microsoft.VisualBasic.ChrW(9) & "      ", "kg/s" & Global.Microsoft.VisualBasic.ChrW(9) & "        ", "kg/min", "kg/h", "kg/d", "Met Ton/min", "Met Ton/h", "Met Ton/d", "lb/s" & Global.Microsoft.VisualBasic.ChrW(9), "lb/min", "lb/h", "lb/d", "STon/min", "STon/h", "STon/d", "LTon/h", "LTon/d", "datherm", "SGU", "g/Cucm", "kg/Cum", "lb/gal", "lb/Cuft", "g/mL", "kg/L", "g/L", "lb/Cuin", "STon/Cutd", "degTwad", "degBrix", "degBaum hv", "degBaum lt", "degAPI", "% sol-wt", "% sol-vol", "degBall", "proof/vol", "proof/mass", "bush", "Cuyd", "Cuft", "Cuin", "in/s", "in/min", "ft/min", "deg/s", "rev/s", "rpm", "m/h", "NmlCum/h", "NmlL/h", "StdCuft/min", "bbl(liq)", "Cuft/hr", "Cum/min", "bbl/s", "bbl/m", "bbl/h", "bbl/d", "gal/h", "impgal/s", "L/h", "ppm", "Mcal/h", "Mj/h", "Btu/h", "deg", "rad", "inH2O @ 60°C", "ug/L", "ug/Cum", "%Cs", "Vol%", "% Stm Quad", "ft.in 16", "Cuft/Lb", "pF", "mL/L", "uL/L", "% plato", "% LEL", "Mcal", "KO", "MJ", "Btu", "NmlCum", "Nm/L", "StdCuft", "ppb", "gal/d", "hL", "MPa", "inH2O @ 4°C", "mmH2O @ 4°C", "Not Used", "None", "UnKnown", "Spcl", "uV", "", "", ""})
        Me.CboPVUnits.Location = New System.Drawing.Point(481, 6)
        Me.CboPVUnits.Name = "CboPVUnits"
        Me.CboPVUnits.Size = New System.Drawing.Size(154, 23)
        Me.CboPVUnits.TabIndex = 333
        '
        'DataGridChannel
        '
        Me.DataGridChannel.AllowUserToAddRows = False
        Me.DataGridChannel.AllowUserToDeleteRows = False
        Me.DataGridChannel.AllowUserToResizeColumns = False
        Me.DataGridChannel.AllowUserToResizeRows = False
        Me.DataGridChannel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridChannel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridChannel.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridChannel.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGridChannel.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DataGridChannel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridChannel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridChannel.Location = New System.Drawing.Point(656, 3)
        Me.DataGridChannel.Name = "DataGridChannel"
        Me.DataGridChannel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridChannel.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridChannel.Size = New System.Drawing.Size(270, 220)
        Me.DataGridChannel.TabIndex = 338
        '
        'PanelTempWizard
        '
        Me.PanelTempWizard.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelTempWizard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegRunit)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegFunits)
        Me.PanelTempWizard.Controls.Add(Me.lblTemperatureDiffScales)
        Me.PanelTempWizard.Controls.Add(Me.lblTempScales)
        Me.PanelTempWizard.Controls.Add(Me.DegC2K)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegR)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegF)
        Me.PanelTempWizard.Controls.Add(Me.LblTempWizard)
        Me.PanelTempWizard.Controls.Add(Me.DegC2DegC)
        Me.PanelTempWizard.Location = New System.Drawing.Point(3, 164)
        Me.PanelTempWizard.Name = "PanelTempWizard"
        Me.PanelTempWizard.Size = New System.Drawing.Size(632, 52)
        Me.PanelTempWizard.TabIndex = 337
        '
        'DegC2DegRunit
        '
        Me.DegC2DegRunit.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegRunit.Location = New System.Drawing.Point(512, 25)
        Me.DegC2DegRunit.Name = "DegC2DegRunit"
        Me.DegC2DegRunit.Size = New System.Drawing.Size(38, 20)
        Me.DegC2DegRunit.TabIndex = 347
        Me.DegC2DegRunit.Text = "°R"
        Me.DegC2DegRunit.UseVisualStyleBackColor = True
        '
        'DegC2DegFunits
        '
        Me.DegC2DegFunits.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegFunits.Location = New System.Drawing.Point(468, 25)
        Me.DegC2DegFunits.Name = "DegC2DegFunits"
        Me.DegC2DegFunits.Size = New System.Drawing.Size(38, 20)
        Me.DegC2DegFunits.TabIndex = 346
        Me.DegC2DegFunits.Text = "°F"
        Me.DegC2DegFunits.UseVisualStyleBackColor = True
        '
        'lblTemperatureDiffScales
        '
        Me.lblTemperatureDiffScales.AutoSize = True
        Me.lblTemperatureDiffScales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemperatureDiffScales.ForeColor = System.Drawing.Color.Black
        Me.lblTemperatureDiffScales.Location = New System.Drawing.Point(408, 4)
        Me.lblTemperatureDiffScales.Name = "lblTemperatureDiffScales"
        Me.lblTemperatureDiffScales.Size = New System.Drawing.Size(198, 16)
        Me.lblTemperatureDiffScales.TabIndex = 344
        Me.lblTemperatureDiffScales.Text = "Temperature Difference Scales:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblTempScales
        '
        Me.lblTempScales.AutoSize = True
        Me.lblTempScales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempScales.ForeColor = System.Drawing.Color.Black
        Me.lblTempScales.Location = New System.Drawing.Point(238, 4)
        Me.lblTempScales.Name = "lblTempScales"
        Me.lblTempScales.Size = New System.Drawing.Size(134, 16)
        Me.lblTempScales.TabIndex = 343
        Me.lblTempScales.Text = "Temperature Scales:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'DegC2K
        '
        Me.DegC2K.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2K.Location = New System.Drawing.Point(303, 25)
        Me.DegC2K.Name = "DegC2K"
        Me.DegC2K.Size = New System.Drawing.Size(38, 20)
        Me.DegC2K.TabIndex = 342
        Me.DegC2K.Text = "K"
        Me.DegC2K.UseVisualStyleBackColor = True
        '
        'DegC2DegR
        '
        Me.DegC2DegR.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegR.Location = New System.Drawing.Point(347, 25)
        Me.DegC2DegR.Name = "DegC2DegR"
        Me.DegC2DegR.Size = New System.Drawing.Size(38, 20)
        Me.DegC2DegR.TabIndex = 341
        Me.DegC2DegR.Text = "°R"
        Me.DegC2DegR.UseVisualStyleBackColor = True
        '
        'DegC2DegF
        '
        Me.DegC2DegF.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegF.Location = New System.Drawing.Point(259, 25)
        Me.DegC2DegF.Name = "DegC2DegF"
        Me.DegC2DegF.Size = New System.Drawing.Size(38, 20)
        Me.DegC2DegF.TabIndex = 340
        Me.DegC2DegF.Text = "°F"
        Me.DegC2DegF.UseVisualStyleBackColor = True
        '
        'LblTempWizard
        '
        Me.LblTempWizard.AutoSize = True
        Me.LblTempWizard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTempWizard.ForeColor = System.Drawing.Color.Black
        Me.LblTempWizard.Location = New System.Drawing.Point(3, 4)
        Me.LblTempWizard.Name = "LblTempWizard"
        Me.LblTempWizard.Size = New System.Drawing.Size(203, 32)
        Me.LblTempWizard.TabIndex = 339
        Me.LblTempWizard.Text = "Temperature Range Wizard:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'DegC2DegC
        '
        Me.DegC2DegC.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DegC2DegC.Location = New System.Drawing.Point(215, 25)
        Me.DegC2DegC.Name = "DegC2DegC"
        Me.DegC2DegC.Size = New System.Drawing.Size(38, 20)
        Me.DegC2DegC.TabIndex = 339
        Me.DegC2DegC.Text = "°C "
        Me.DegC2DegC.UseVisualStyleBackColor = True
        '
        'Output
        '
        Me.Output.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Output.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Output.Controls.Add(Me.Panel10)
        Me.Output.Controls.Add(Me.Panel4)
        Me.Output.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Output.Location = New System.Drawing.Point(4, 28)
        Me.Output.Name = "Output"
        Me.Output.Size = New System.Drawing.Size(946, 229)
        Me.Output.TabIndex = 2
        Me.Output.Text = "mA Output "
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.CheckBoxNamur43)
        Me.Panel10.Controls.Add(Me.Panel_Loop_output)
        Me.Panel10.Controls.Add(Me.lbl4to20mASignal)
        Me.Panel10.Controls.Add(Me.lblLoopEnabled)
        Me.Panel10.Location = New System.Drawing.Point(339, 6)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(595, 210)
        Me.Panel10.TabIndex = 358
        '
        'CheckBoxNamur43
        '
        Me.CheckBoxNamur43.AutoSize = True
        Me.CheckBoxNamur43.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxNamur43.Location = New System.Drawing.Point(501, 20)
        Me.CheckBoxNamur43.Name = "CheckBoxNamur43"
        Me.CheckBoxNamur43.Size = New System.Drawing.Size(89, 20)
        Me.CheckBoxNamur43.TabIndex = 380
        Me.CheckBoxNamur43.Text = "Namur 43"
        Me.CheckBoxNamur43.UseVisualStyleBackColor = True
        '
        'Panel_Loop_output
        '
        Me.Panel_Loop_output.Controls.Add(Me.Trim20mA)
        Me.Panel_Loop_output.Controls.Add(Me.Start_20mA_Trim)
        Me.Panel_Loop_output.Controls.Add(Me.HighTrimApplied)
        Me.Panel_Loop_output.Controls.Add(Me.Trim4mA)
        Me.Panel_Loop_output.Controls.Add(Me.LowTrimApplied)
        Me.Panel_Loop_output.Controls.Add(Me.Panel_Loop_Range)
        Me.Panel_Loop_output.Controls.Add(Me.mATrimLbl2)
        Me.Panel_Loop_output.Controls.Add(Me.Start_4mA_Trim)
        Me.Panel_Loop_output.Controls.Add(Me.Panel_Loop_Preset)
        Me.Panel_Loop_output.Controls.Add(Me.TrimOutLow)
        Me.Panel_Loop_output.Controls.Add(Me.mATrimLbl1)
        Me.Panel_Loop_output.Controls.Add(Me.ResetTrim)
        Me.Panel_Loop_output.Controls.Add(Me.lblDACTrim)
        Me.Panel_Loop_output.Controls.Add(Me.TrimOutHigh)
        Me.Panel_Loop_output.Location = New System.Drawing.Point(3, 43)
        Me.Panel_Loop_output.Name = "Panel_Loop_output"
        Me.Panel_Loop_output.Size = New System.Drawing.Size(587, 162)
        Me.Panel_Loop_output.TabIndex = 368
        '
        'Trim20mA
        '
        Me.Trim20mA.BackColor = System.Drawing.Color.Gainsboro
        Me.Trim20mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Trim20mA.Location = New System.Drawing.Point(334, 131)
        Me.Trim20mA.Name = "Trim20mA"
        Me.Trim20mA.Size = New System.Drawing.Size(82, 21)
        Me.Trim20mA.TabIndex = 369
        Me.Trim20mA.Text = "Trim"
        Me.Trim20mA.UseVisualStyleBackColor = False
        '
        'Start_20mA_Trim
        '
        Me.Start_20mA_Trim.BackColor = System.Drawing.Color.Gainsboro
        Me.Start_20mA_Trim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Start_20mA_Trim.Location = New System.Drawing.Point(15, 130)
        Me.Start_20mA_Trim.Name = "Start_20mA_Trim"
        Me.Start_20mA_Trim.Size = New System.Drawing.Size(82, 24)
        Me.Start_20mA_Trim.TabIndex = 378
        Me.Start_20mA_Trim.Text = "Trim 20 mA"
        Me.Start_20mA_Trim.UseVisualStyleBackColor = False
        '
        'HighTrimApplied
        '
        Me.HighTrimApplied.AutoSize = True
        Me.HighTrimApplied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.HighTrimApplied.Location = New System.Drawing.Point(417, 134)
        Me.HighTrimApplied.Name = "HighTrimApplied"
        Me.HighTrimApplied.Size = New System.Drawing.Size(113, 16)
        Me.HighTrimApplied.TabIndex = 372
        Me.HighTrimApplied.Text = "High trim Applied:"
        '
        'Trim4mA
        '
        Me.Trim4mA.BackColor = System.Drawing.Color.Gainsboro
        Me.Trim4mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Trim4mA.Location = New System.Drawing.Point(334, 103)
        Me.Trim4mA.Name = "Trim4mA"
        Me.Trim4mA.Size = New System.Drawing.Size(82, 22)
        Me.Trim4mA.TabIndex = 368
        Me.Trim4mA.Text = "Trim"
        Me.Trim4mA.UseVisualStyleBackColor = False
        '
        'LowTrimApplied
        '
        Me.LowTrimApplied.AutoSize = True
        Me.LowTrimApplied.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LowTrimApplied.Location = New System.Drawing.Point(417, 107)
        Me.LowTrimApplied.Name = "LowTrimApplied"
        Me.LowTrimApplied.Size = New System.Drawing.Size(109, 16)
        Me.LowTrimApplied.TabIndex = 371
        Me.LowTrimApplied.Text = "Low trim Applied:"
        '
        'Panel_Loop_Range
        '
        Me.Panel_Loop_Range.Controls.Add(Me.lblBurnoutValues)
        Me.Panel_Loop_Range.Controls.Add(Me.lblOutputCurrentLimits)
        Me.Panel_Loop_Range.Controls.Add(Me.MinLoopCurrent)
        Me.Panel_Loop_Range.Controls.Add(Me.lblLow)
        Me.Panel_Loop_Range.Controls.Add(Me.lblHigh)
        Me.Panel_Loop_Range.Controls.Add(Me.MaxLoopCurrent)
        Me.Panel_Loop_Range.Location = New System.Drawing.Point(8, 41)
        Me.Panel_Loop_Range.Name = "Panel_Loop_Range"
        Me.Panel_Loop_Range.Size = New System.Drawing.Size(574, 33)
        Me.Panel_Loop_Range.TabIndex = 368
        '
        'lblBurnoutValues
        '
        Me.lblBurnoutValues.AutoSize = True
        Me.lblBurnoutValues.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBurnoutValues.Location = New System.Drawing.Point(462, 9)
        Me.lblBurnoutValues.Name = "lblBurnoutValues"
        Me.lblBurnoutValues.Size = New System.Drawing.Size(107, 16)
        Me.lblBurnoutValues.TabIndex = 371
        Me.lblBurnoutValues.Text = "Burnout Values"
        '
        'lblOutputCurrentLimits
        '
        Me.lblOutputCurrentLimits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutputCurrentLimits.Location = New System.Drawing.Point(4, 8)
        Me.lblOutputCurrentLimits.Name = "lblOutputCurrentLimits"
        Me.lblOutputCurrentLimits.Size = New System.Drawing.Size(206, 20)
        Me.lblOutputCurrentLimits.TabIndex = 347
        Me.lblOutputCurrentLimits.Text = "Output Current Limits (mA):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'MinLoopCurrent
        '
        Me.MinLoopCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MinLoopCurrent.DecimalPlaces = 3
        Me.MinLoopCurrent.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinLoopCurrent.ForeColor = System.Drawing.Color.Green
        Me.MinLoopCurrent.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.MinLoopCurrent.Location = New System.Drawing.Point(251, 6)
        Me.MinLoopCurrent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinLoopCurrent.Maximum = New Decimal(New Integer() {40, 0, 0, 65536})
        Me.MinLoopCurrent.Minimum = New Decimal(New Integer() {35, 0, 0, 65536})
        Me.MinLoopCurrent.Name = "MinLoopCurrent"
        Me.MinLoopCurrent.Size = New System.Drawing.Size(74, 22)
        Me.MinLoopCurrent.TabIndex = 346
        Me.MinLoopCurrent.Value = New Decimal(New Integer() {35, 0, 0, 65536})
        '
        'lblLow
        '
        Me.lblLow.AutoSize = True
        Me.lblLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblLow.Location = New System.Drawing.Point(209, 9)
        Me.lblLow.Name = "lblLow"
        Me.lblLow.Size = New System.Drawing.Size(35, 16)
        Me.lblLow.TabIndex = 350
        Me.lblLow.Text = "Low:"
        '
        'lblHigh
        '
        Me.lblHigh.AutoSize = True
        Me.lblHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblHigh.Location = New System.Drawing.Point(336, 9)
        Me.lblHigh.Name = "lblHigh"
        Me.lblHigh.Size = New System.Drawing.Size(39, 16)
        Me.lblHigh.TabIndex = 352
        Me.lblHigh.Text = "High:"
        '
        'MaxLoopCurrent
        '
        Me.MaxLoopCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MaxLoopCurrent.DecimalPlaces = 3
        Me.MaxLoopCurrent.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxLoopCurrent.ForeColor = System.Drawing.Color.Green
        Me.MaxLoopCurrent.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.MaxLoopCurrent.Location = New System.Drawing.Point(381, 7)
        Me.MaxLoopCurrent.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaxLoopCurrent.Maximum = New Decimal(New Integer() {230, 0, 0, 65536})
        Me.MaxLoopCurrent.Minimum = New Decimal(New Integer() {200, 0, 0, 65536})
        Me.MaxLoopCurrent.Name = "MaxLoopCurrent"
        Me.MaxLoopCurrent.Size = New System.Drawing.Size(75, 22)
        Me.MaxLoopCurrent.TabIndex = 351
        Me.MaxLoopCurrent.Value = New Decimal(New Integer() {215, 0, 0, 65536})
        '
        'mATrimLbl2
        '
        Me.mATrimLbl2.AutoSize = True
        Me.mATrimLbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.mATrimLbl2.Location = New System.Drawing.Point(106, 131)
        Me.mATrimLbl2.Name = "mATrimLbl2"
        Me.mATrimLbl2.Size = New System.Drawing.Size(139, 16)
        Me.mATrimLbl2.TabIndex = 363
        Me.mATrimLbl2.Text = "Enter Actual Loop mA:"
        '
        'Start_4mA_Trim
        '
        Me.Start_4mA_Trim.BackColor = System.Drawing.Color.Gainsboro
        Me.Start_4mA_Trim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Start_4mA_Trim.Location = New System.Drawing.Point(15, 100)
        Me.Start_4mA_Trim.Name = "Start_4mA_Trim"
        Me.Start_4mA_Trim.Size = New System.Drawing.Size(82, 24)
        Me.Start_4mA_Trim.TabIndex = 377
        Me.Start_4mA_Trim.Text = "Trim 4 mA"
        Me.Start_4mA_Trim.UseVisualStyleBackColor = False
        '
        'Panel_Loop_Preset
        '
        Me.Panel_Loop_Preset.Controls.Add(Me.PresetOutputValue)
        Me.Panel_Loop_Preset.Controls.Add(Me.PresetOutputcheckBox)
        Me.Panel_Loop_Preset.Location = New System.Drawing.Point(8, 3)
        Me.Panel_Loop_Preset.Name = "Panel_Loop_Preset"
        Me.Panel_Loop_Preset.Size = New System.Drawing.Size(519, 32)
        Me.Panel_Loop_Preset.TabIndex = 356
        '
        'PresetOutputValue
        '
        Me.PresetOutputValue.BackColor = System.Drawing.Color.White
        Me.PresetOutputValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PresetOutputValue.DecimalPlaces = 3
        Me.PresetOutputValue.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetOutputValue.ForeColor = System.Drawing.Color.Green
        Me.PresetOutputValue.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.PresetOutputValue.Location = New System.Drawing.Point(381, 4)
        Me.PresetOutputValue.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PresetOutputValue.Maximum = New Decimal(New Integer() {230, 0, 0, 65536})
        Me.PresetOutputValue.Minimum = New Decimal(New Integer() {35, 0, 0, 65536})
        Me.PresetOutputValue.Name = "PresetOutputValue"
        Me.PresetOutputValue.Size = New System.Drawing.Size(75, 22)
        Me.PresetOutputValue.TabIndex = 334
        Me.PresetOutputValue.Value = New Decimal(New Integer() {120, 0, 0, 65536})
        '
        'PresetOutputcheckBox
        '
        Me.PresetOutputcheckBox.AutoSize = True
        Me.PresetOutputcheckBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresetOutputcheckBox.Location = New System.Drawing.Point(7, 5)
        Me.PresetOutputcheckBox.Name = "PresetOutputcheckBox"
        Me.PresetOutputcheckBox.Size = New System.Drawing.Size(307, 20)
        Me.PresetOutputcheckBox.TabIndex = 335
        Me.PresetOutputcheckBox.Text = "Fixed loop mA  (Note Resets on power up)"
        Me.PresetOutputcheckBox.UseVisualStyleBackColor = True
        '
        'TrimOutLow
        '
        Me.TrimOutLow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TrimOutLow.DecimalPlaces = 3
        Me.TrimOutLow.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrimOutLow.ForeColor = System.Drawing.Color.Green
        Me.TrimOutLow.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.TrimOutLow.Location = New System.Drawing.Point(253, 103)
        Me.TrimOutLow.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TrimOutLow.Maximum = New Decimal(New Integer() {45, 0, 0, 65536})
        Me.TrimOutLow.Minimum = New Decimal(New Integer() {38, 0, 0, 65536})
        Me.TrimOutLow.Name = "TrimOutLow"
        Me.TrimOutLow.Size = New System.Drawing.Size(75, 22)
        Me.TrimOutLow.TabIndex = 361
        Me.TrimOutLow.Value = New Decimal(New Integer() {40, 0, 0, 65536})
        '
        'mATrimLbl1
        '
        Me.mATrimLbl1.AutoSize = True
        Me.mATrimLbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.mATrimLbl1.Location = New System.Drawing.Point(106, 105)
        Me.mATrimLbl1.Name = "mATrimLbl1"
        Me.mATrimLbl1.Size = New System.Drawing.Size(139, 16)
        Me.mATrimLbl1.TabIndex = 367
        Me.mATrimLbl1.Text = "Enter Actual Loop mA:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ResetTrim
        '
        Me.ResetTrim.BackColor = System.Drawing.Color.Gainsboro
        Me.ResetTrim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetTrim.Location = New System.Drawing.Point(530, 105)
        Me.ResetTrim.Name = "ResetTrim"
        Me.ResetTrim.Size = New System.Drawing.Size(51, 47)
        Me.ResetTrim.TabIndex = 370
        Me.ResetTrim.Text = "Clear Trim"
        Me.ResetTrim.UseVisualStyleBackColor = False
        '
        'lblDACTrim
        '
        Me.lblDACTrim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDACTrim.Location = New System.Drawing.Point(12, 80)
        Me.lblDACTrim.Name = "lblDACTrim"
        Me.lblDACTrim.Size = New System.Drawing.Size(139, 20)
        Me.lblDACTrim.TabIndex = 358
        Me.lblDACTrim.Text = "DAC Trim:"
        '
        'TrimOutHigh
        '
        Me.TrimOutHigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TrimOutHigh.DecimalPlaces = 3
        Me.TrimOutHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrimOutHigh.ForeColor = System.Drawing.Color.Green
        Me.TrimOutHigh.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.TrimOutHigh.Location = New System.Drawing.Point(251, 129)
        Me.TrimOutHigh.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TrimOutHigh.Maximum = New Decimal(New Integer() {205, 0, 0, 65536})
        Me.TrimOutHigh.Minimum = New Decimal(New Integer() {195, 0, 0, 65536})
        Me.TrimOutHigh.Name = "TrimOutHigh"
        Me.TrimOutHigh.Size = New System.Drawing.Size(75, 22)
        Me.TrimOutHigh.TabIndex = 364
        Me.TrimOutHigh.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'lbl4to20mASignal
        '
        Me.lbl4to20mASignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4to20mASignal.ForeColor = System.Drawing.Color.Black
        Me.lbl4to20mASignal.Location = New System.Drawing.Point(15, 0)
        Me.lbl4to20mASignal.Name = "lbl4to20mASignal"
        Me.lbl4to20mASignal.Size = New System.Drawing.Size(323, 20)
        Me.lbl4to20mASignal.TabIndex = 357
        Me.lbl4to20mASignal.Text = "(4 to 20) mA Signal:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblLoopEnabled
        '
        Me.lblLoopEnabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoopEnabled.Location = New System.Drawing.Point(15, 20)
        Me.lblLoopEnabled.Name = "lblLoopEnabled"
        Me.lblLoopEnabled.Size = New System.Drawing.Size(480, 20)
        Me.lblLoopEnabled.TabIndex = 354
        Me.lblLoopEnabled.Text = "Loop Current Mode:"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lblSeconds)
        Me.Panel4.Controls.Add(Me.lblRangeFor4to20mASpan)
        Me.Panel4.Controls.Add(Me.filter)
        Me.Panel4.Controls.Add(Me.lblDampingProfileOut)
        Me.Panel4.Controls.Add(Me.PVLow)
        Me.Panel4.Controls.Add(Me.lblHigh20mA)
        Me.Panel4.Controls.Add(Me.PVHigh)
        Me.Panel4.Controls.Add(Me.lblLow4mA)
        Me.Panel4.Controls.Add(Me.lblProfileOut)
        Me.Panel4.Controls.Add(Me.lblPV_Out_Range_Units)
        Me.Panel4.Location = New System.Drawing.Point(16, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(317, 210)
        Me.Panel4.TabIndex = 357
        '
        'lblSeconds
        '
        Me.lblSeconds.AutoSize = True
        Me.lblSeconds.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeconds.Location = New System.Drawing.Point(243, 29)
        Me.lblSeconds.Name = "lblSeconds"
        Me.lblSeconds.Size = New System.Drawing.Size(64, 16)
        Me.lblSeconds.TabIndex = 357
        Me.lblSeconds.Text = "Seconds"
        '
        'lblRangeFor4to20mASpan
        '
        Me.lblRangeFor4to20mASpan.AutoSize = True
        Me.lblRangeFor4to20mASpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRangeFor4to20mASpan.Location = New System.Drawing.Point(3, 101)
        Me.lblRangeFor4to20mASpan.Name = "lblRangeFor4to20mASpan"
        Me.lblRangeFor4to20mASpan.Size = New System.Drawing.Size(203, 16)
        Me.lblRangeFor4to20mASpan.TabIndex = 356
        Me.lblRangeFor4to20mASpan.Text = "Range for (4 to 20) mA span:"
        '
        'filter
        '
        Me.filter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.filter.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filter.ForeColor = System.Drawing.Color.Red
        Me.filter.Location = New System.Drawing.Point(137, 27)
        Me.filter.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.filter.Name = "filter"
        Me.filter.Size = New System.Drawing.Size(100, 22)
        Me.filter.TabIndex = 354
        Me.filter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDampingProfileOut
        '
        Me.lblDampingProfileOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDampingProfileOut.ForeColor = System.Drawing.Color.Black
        Me.lblDampingProfileOut.Location = New System.Drawing.Point(3, 8)
        Me.lblDampingProfileOut.Name = "lblDampingProfileOut"
        Me.lblDampingProfileOut.Size = New System.Drawing.Size(304, 20)
        Me.lblDampingProfileOut.TabIndex = 355
        Me.lblDampingProfileOut.Text = "Damping Profile Out (Process Variable):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PVLow
        '
        Me.PVLow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PVLow.DecimalPlaces = 1
        Me.PVLow.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PVLow.ForeColor = System.Drawing.Color.Crimson
        Me.PVLow.Location = New System.Drawing.Point(137, 136)
        Me.PVLow.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.PVLow.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.PVLow.Name = "PVLow"
        Me.PVLow.Size = New System.Drawing.Size(100, 22)
        Me.PVLow.TabIndex = 340
        Me.PVLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PVLow.Value = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        '
        'lblHigh20mA
        '
        Me.lblHigh20mA.AutoSize = True
        Me.lblHigh20mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHigh20mA.Location = New System.Drawing.Point(3, 174)
        Me.lblHigh20mA.Name = "lblHigh20mA"
        Me.lblHigh20mA.Size = New System.Drawing.Size(87, 16)
        Me.lblHigh20mA.TabIndex = 353
        Me.lblHigh20mA.Text = "High (20 mA):"
        '
        'PVHigh
        '
        Me.PVHigh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PVHigh.DecimalPlaces = 1
        Me.PVHigh.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PVHigh.ForeColor = System.Drawing.Color.Crimson
        Me.PVHigh.Location = New System.Drawing.Point(137, 173)
        Me.PVHigh.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.PVHigh.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.PVHigh.Name = "PVHigh"
        Me.PVHigh.Size = New System.Drawing.Size(100, 22)
        Me.PVHigh.TabIndex = 341
        Me.PVHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PVHigh.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblLow4mA
        '
        Me.lblLow4mA.AutoSize = True
        Me.lblLow4mA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLow4mA.Location = New System.Drawing.Point(3, 142)
        Me.lblLow4mA.Name = "lblLow4mA"
        Me.lblLow4mA.Size = New System.Drawing.Size(79, 16)
        Me.lblLow4mA.TabIndex = 339
        Me.lblLow4mA.Text = "Low  (4 mA):"
        '
        'lblProfileOut
        '
        Me.lblProfileOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfileOut.ForeColor = System.Drawing.Color.Black
        Me.lblProfileOut.Location = New System.Drawing.Point(3, 58)
        Me.lblProfileOut.Name = "lblProfileOut"
        Me.lblProfileOut.Size = New System.Drawing.Size(234, 20)
        Me.lblProfileOut.TabIndex = 338
        Me.lblProfileOut.Text = "Output (Process Variable) Units:"
        '
        'lblPV_Out_Range_Units
        '
        Me.lblPV_Out_Range_Units.AutoSize = True
        Me.lblPV_Out_Range_Units.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblPV_Out_Range_Units.ForeColor = System.Drawing.Color.Black
        Me.lblPV_Out_Range_Units.Location = New System.Drawing.Point(252, 58)
        Me.lblPV_Out_Range_Units.Name = "lblPV_Out_Range_Units"
        Me.lblPV_Out_Range_Units.Size = New System.Drawing.Size(21, 16)
        Me.lblPV_Out_Range_Units.TabIndex = 345
        Me.lblPV_Out_Range_Units.Text = "°C"
        '
        'Diagnostics
        '
        Me.Diagnostics.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Diagnostics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Diagnostics.Controls.Add(Me.Panel17)
        Me.Diagnostics.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Diagnostics.Location = New System.Drawing.Point(4, 28)
        Me.Diagnostics.Name = "Diagnostics"
        Me.Diagnostics.Size = New System.Drawing.Size(946, 229)
        Me.Diagnostics.TabIndex = 8
        Me.Diagnostics.Text = "Diagnostics"
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.TxtMaxPV)
        Me.Panel17.Controls.Add(Me.TxtMinPV)
        Me.Panel17.Controls.Add(Me.SaveAllDataToPC)
        Me.Panel17.Controls.Add(Me.LblCalDate)
        Me.Panel17.Controls.Add(Me.ButtonResetCalDate)
        Me.Panel17.Controls.Add(Me.ButtonResetOperationData)
        Me.Panel17.Controls.Add(Me.lblCalibration)
        Me.Panel17.Controls.Add(Me.txtCalBy)
        Me.Panel17.Controls.Add(Me.lblCalBy)
        Me.Panel17.Controls.Add(Me.txtCalCertNumber)
        Me.Panel17.Controls.Add(Me.lblCalCertNumber)
        Me.Panel17.Controls.Add(Me.lblCalDate_1)
        Me.Panel17.Controls.Add(Me.lblHistoryUnits)
        Me.Panel17.Controls.Add(Me.lblMinPvValue)
        Me.Panel17.Controls.Add(Me.lblMaxPvValue)
        Me.Panel17.Controls.Add(Me.TxtOperationTime)
        Me.Panel17.Controls.Add(Me.lblOperationFromCalibration)
        Me.Panel17.Controls.Add(Me.lblOperationTimeFromManufacture)
        Me.Panel17.Controls.Add(Me.lblOperationData)
        Me.Panel17.Controls.Add(Me.TxtTotalOperationTime)
        Me.Panel17.Controls.Add(Me.ButtonReadHistory)
        Me.Panel17.Controls.Add(Me.Panel32)
        Me.Panel17.Location = New System.Drawing.Point(8, 3)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(927, 221)
        Me.Panel17.TabIndex = 346
        '
        'TxtMaxPV
        '
        Me.TxtMaxPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMaxPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMaxPV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMaxPV.ForeColor = System.Drawing.Color.Black
        Me.TxtMaxPV.Location = New System.Drawing.Point(605, 35)
        Me.TxtMaxPV.Name = "TxtMaxPV"
        Me.TxtMaxPV.ReadOnly = True
        Me.TxtMaxPV.Size = New System.Drawing.Size(133, 22)
        Me.TxtMaxPV.TabIndex = 353
        Me.TxtMaxPV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMinPV
        '
        Me.TxtMinPV.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtMinPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMinPV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMinPV.ForeColor = System.Drawing.Color.Black
        Me.TxtMinPV.Location = New System.Drawing.Point(228, 35)
        Me.TxtMinPV.Name = "TxtMinPV"
        Me.TxtMinPV.ReadOnly = True
        Me.TxtMinPV.Size = New System.Drawing.Size(133, 22)
        Me.TxtMinPV.TabIndex = 352
        Me.TxtMinPV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SaveAllDataToPC
        '
        Me.SaveAllDataToPC.BackColor = System.Drawing.SystemColors.Control
        Me.SaveAllDataToPC.Location = New System.Drawing.Point(812, 154)
        Me.SaveAllDataToPC.Name = "SaveAllDataToPC"
        Me.SaveAllDataToPC.Size = New System.Drawing.Size(109, 60)
        Me.SaveAllDataToPC.TabIndex = 390
        Me.SaveAllDataToPC.Text = "Save Transducer Data to File"
        Me.SaveAllDataToPC.UseVisualStyleBackColor = False
        '
        'LblCalDate
        '
        Me.LblCalDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.LblCalDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCalDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCalDate.ForeColor = System.Drawing.Color.Black
        Me.LblCalDate.Location = New System.Drawing.Point(113, 154)
        Me.LblCalDate.Name = "LblCalDate"
        Me.LblCalDate.ReadOnly = True
        Me.LblCalDate.Size = New System.Drawing.Size(106, 22)
        Me.LblCalDate.TabIndex = 389
        Me.LblCalDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonResetCalDate
        '
        Me.ButtonResetCalDate.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonResetCalDate.Location = New System.Drawing.Point(540, 154)
        Me.ButtonResetCalDate.Name = "ButtonResetCalDate"
        Me.ButtonResetCalDate.Size = New System.Drawing.Size(111, 60)
        Me.ButtonResetCalDate.TabIndex = 388
        Me.ButtonResetCalDate.Text = "Set Calibration Data"
        Me.ButtonResetCalDate.UseVisualStyleBackColor = False
        '
        'ButtonResetOperationData
        '
        Me.ButtonResetOperationData.BackColor = System.Drawing.Color.LemonChiffon
        Me.ButtonResetOperationData.Location = New System.Drawing.Point(673, 3)
        Me.ButtonResetOperationData.Name = "ButtonResetOperationData"
        Me.ButtonResetOperationData.Size = New System.Drawing.Size(248, 28)
        Me.ButtonResetOperationData.TabIndex = 387
        Me.ButtonResetOperationData.Text = "Reset Max / Min"
        Me.ButtonResetOperationData.UseVisualStyleBackColor = False
        '
        'lblCalibration
        '
        Me.lblCalibration.BackColor = System.Drawing.Color.Transparent
        Me.lblCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalibration.ForeColor = System.Drawing.Color.Black
        Me.lblCalibration.Location = New System.Drawing.Point(1, 107)
        Me.lblCalibration.Name = "lblCalibration"
        Me.lblCalibration.Size = New System.Drawing.Size(108, 20)
        Me.lblCalibration.TabIndex = 386
        Me.lblCalibration.Text = "Calibration:"
        '
        'txtCalBy
        '
        Me.txtCalBy.BackColor = System.Drawing.Color.White
        Me.txtCalBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalBy.ForeColor = System.Drawing.Color.Black
        Me.txtCalBy.Location = New System.Drawing.Point(334, 192)
        Me.txtCalBy.MaxLength = 16
        Me.txtCalBy.Name = "txtCalBy"
        Me.txtCalBy.Size = New System.Drawing.Size(200, 22)
        Me.txtCalBy.TabIndex = 385
        Me.txtCalBy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCalBy
        '
        Me.lblCalBy.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.lblCalBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalBy.Location = New System.Drawing.Point(225, 194)
        Me.lblCalBy.Name = "lblCalBy"
        Me.lblCalBy.Size = New System.Drawing.Size(103, 20)
        Me.lblCalBy.TabIndex = 384
        Me.lblCalBy.Text = "Calibrated By:"
        '
        'txtCalCertNumber
        '
        Me.txtCalCertNumber.BackColor = System.Drawing.Color.White
        Me.txtCalCertNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalCertNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalCertNumber.ForeColor = System.Drawing.Color.Black
        Me.txtCalCertNumber.Location = New System.Drawing.Point(334, 154)
        Me.txtCalCertNumber.MaxLength = 16
        Me.txtCalCertNumber.Name = "txtCalCertNumber"
        Me.txtCalCertNumber.Size = New System.Drawing.Size(200, 22)
        Me.txtCalCertNumber.TabIndex = 383
        Me.txtCalCertNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCalCertNumber
        '
        Me.lblCalCertNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.lblCalCertNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalCertNumber.Location = New System.Drawing.Point(225, 156)
        Me.lblCalCertNumber.Name = "lblCalCertNumber"
        Me.lblCalCertNumber.Size = New System.Drawing.Size(110, 20)
        Me.lblCalCertNumber.TabIndex = 382
        Me.lblCalCertNumber.Text = "Cal Cert Number:"
        '
        'lblCalDate_1
        '
        Me.lblCalDate_1.BackColor = System.Drawing.Color.Transparent
        Me.lblCalDate_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
