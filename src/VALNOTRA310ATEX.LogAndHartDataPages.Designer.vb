Partial Class VALNOTRA310ATEX
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA310ATEX))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'lblCalDate_1
        '
        Me.lblCalDate_1.Location = New System.Drawing.Point(1, 156)
        Me.lblCalDate_1.Name = "lblCalDate_1"
        Me.lblCalDate_1.Size = New System.Drawing.Size(64, 20)
        Me.lblCalDate_1.TabIndex = 380
        Me.lblCalDate_1.Text = "Cal Date:"
        '
        'lblHistoryUnits
        '
        Me.lblHistoryUnits.BackColor = System.Drawing.Color.Transparent
        Me.lblHistoryUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHistoryUnits.ForeColor = System.Drawing.Color.Black
        Me.lblHistoryUnits.Location = New System.Drawing.Point(744, 37)
        Me.lblHistoryUnits.Name = "lblHistoryUnits"
        Me.lblHistoryUnits.Size = New System.Drawing.Size(173, 20)
        Me.lblHistoryUnits.TabIndex = 356
        Me.lblHistoryUnits.Text = "Units   °C"
        '
        'lblMinPvValue
        '
        Me.lblMinPvValue.BackColor = System.Drawing.Color.Transparent
        Me.lblMinPvValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinPvValue.Location = New System.Drawing.Point(4, 37)
        Me.lblMinPvValue.Name = "lblMinPvValue"
        Me.lblMinPvValue.Size = New System.Drawing.Size(217, 20)
        Me.lblMinPvValue.TabIndex = 355
        Me.lblMinPvValue.Text = "Min Process Variable Value :"
        '
        'lblMaxPvValue
        '
        Me.lblMaxPvValue.BackColor = System.Drawing.Color.Transparent
        Me.lblMaxPvValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxPvValue.Location = New System.Drawing.Point(405, 37)
        Me.lblMaxPvValue.Name = "lblMaxPvValue"
        Me.lblMaxPvValue.Size = New System.Drawing.Size(189, 20)
        Me.lblMaxPvValue.TabIndex = 354
        Me.lblMaxPvValue.Text = "Max Process Variable Value :"
        '
        'TxtOperationTime
        '
        Me.TxtOperationTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtOperationTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOperationTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOperationTime.ForeColor = System.Drawing.Color.Black
        Me.TxtOperationTime.Location = New System.Drawing.Point(228, 125)
        Me.TxtOperationTime.Name = "TxtOperationTime"
        Me.TxtOperationTime.ReadOnly = True
        Me.TxtOperationTime.Size = New System.Drawing.Size(510, 22)
        Me.TxtOperationTime.TabIndex = 349
        Me.TxtOperationTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblOperationFromCalibration
        '
        Me.lblOperationFromCalibration.BackColor = System.Drawing.Color.Transparent
        Me.lblOperationFromCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperationFromCalibration.Location = New System.Drawing.Point(1, 127)
        Me.lblOperationFromCalibration.Name = "lblOperationFromCalibration"
        Me.lblOperationFromCalibration.Size = New System.Drawing.Size(204, 20)
        Me.lblOperationFromCalibration.TabIndex = 348
        Me.lblOperationFromCalibration.Text = "Operation Time from Calibration:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblOperationTimeFromManufacture
        '
        Me.lblOperationTimeFromManufacture.BackColor = System.Drawing.Color.Transparent
        Me.lblOperationTimeFromManufacture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperationTimeFromManufacture.Location = New System.Drawing.Point(1, 75)
        Me.lblOperationTimeFromManufacture.Name = "lblOperationTimeFromManufacture"
        Me.lblOperationTimeFromManufacture.Size = New System.Drawing.Size(220, 20)
        Me.lblOperationTimeFromManufacture.TabIndex = 347
        Me.lblOperationTimeFromManufacture.Text = "Operation Time from Manufacture:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblOperationData
        '
        Me.lblOperationData.BackColor = System.Drawing.Color.Transparent
        Me.lblOperationData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperationData.ForeColor = System.Drawing.Color.Black
        Me.lblOperationData.Location = New System.Drawing.Point(1, 9)
        Me.lblOperationData.Name = "lblOperationData"
        Me.lblOperationData.Size = New System.Drawing.Size(146, 20)
        Me.lblOperationData.TabIndex = 346
        Me.lblOperationData.Text = "Operation Data:"
        '
        'TxtTotalOperationTime
        '
        Me.TxtTotalOperationTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TxtTotalOperationTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotalOperationTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalOperationTime.ForeColor = System.Drawing.Color.Black
        Me.TxtTotalOperationTime.Location = New System.Drawing.Point(228, 73)
        Me.TxtTotalOperationTime.Name = "TxtTotalOperationTime"
        Me.TxtTotalOperationTime.ReadOnly = True
        Me.TxtTotalOperationTime.Size = New System.Drawing.Size(510, 22)
        Me.TxtTotalOperationTime.TabIndex = 344
        Me.TxtTotalOperationTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonReadHistory
        '
        Me.ButtonReadHistory.BackColor = System.Drawing.Color.Honeydew
        Me.ButtonReadHistory.Location = New System.Drawing.Point(673, 154)
        Me.ButtonReadHistory.Name = "ButtonReadHistory"
        Me.ButtonReadHistory.Size = New System.Drawing.Size(111, 60)
        Me.ButtonReadHistory.TabIndex = 345
        Me.ButtonReadHistory.Text = "Refresh"
        Me.ButtonReadHistory.UseVisualStyleBackColor = False
        '
        'Panel32
        '
        Me.Panel32.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Panel32.Location = New System.Drawing.Point(223, 153)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(576, 67)
        Me.Panel32.TabIndex = 391
        '
        'DataLog
        '
        Me.DataLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DataLog.Controls.Add(Me.Panel14)
        Me.DataLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.DataLog.Location = New System.Drawing.Point(4, 28)
        Me.DataLog.Name = "DataLog"
        Me.DataLog.Size = New System.Drawing.Size(946, 229)
        Me.DataLog.TabIndex = 9
        Me.DataLog.Text = "Diagnostics Log"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.CboDataLogRate)
        Me.Panel14.Controls.Add(Me.lblDataLog)
        Me.Panel14.Controls.Add(Me.ClearLoggedData)
        Me.Panel14.Controls.Add(Me.lblLogRate)
        Me.Panel14.Controls.Add(Me.DataGrid)
        Me.Panel14.Controls.Add(Me.ButtonReadLog)
        Me.Panel14.Location = New System.Drawing.Point(4, 3)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(935, 219)
        Me.Panel14.TabIndex = 345
        '
        'CboDataLogRate
        '
        Me.CboDataLogRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDataLogRate.FormattingEnabled = True
        Me.CboDataLogRate.Items.AddRange(New Object() {"5 Seconds", "15 Seconds", "30 Seconds", "1 Min", "2 Min", "5 Min", "10 Min", "20 Min", "30 Min", "60 Min"})
        Me.CboDataLogRate.Location = New System.Drawing.Point(530, 6)
        Me.CboDataLogRate.Name = "CboDataLogRate"
        Me.CboDataLogRate.Size = New System.Drawing.Size(141, 24)
        Me.CboDataLogRate.TabIndex = 346
        '
        'lblDataLog
        '
        Me.lblDataLog.BackColor = System.Drawing.Color.Transparent
        Me.lblDataLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataLog.ForeColor = System.Drawing.Color.Black
        Me.lblDataLog.Location = New System.Drawing.Point(15, 5)
        Me.lblDataLog.Name = "lblDataLog"
        Me.lblDataLog.Size = New System.Drawing.Size(169, 20)
        Me.lblDataLog.TabIndex = 344
        Me.lblDataLog.Text = "Diagnostics Log:"
        '
        'ClearLoggedData
        '
        Me.ClearLoggedData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClearLoggedData.Location = New System.Drawing.Point(691, 5)
        Me.ClearLoggedData.Name = "ClearLoggedData"
        Me.ClearLoggedData.Size = New System.Drawing.Size(114, 25)
        Me.ClearLoggedData.TabIndex = 342
        Me.ClearLoggedData.Text = "Start New Log"
        Me.ClearLoggedData.UseVisualStyleBackColor = False
        '
        'lblLogRate
        '
        Me.lblLogRate.BackColor = System.Drawing.Color.Transparent
        Me.lblLogRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogRate.Location = New System.Drawing.Point(446, 9)
        Me.lblLogRate.Name = "lblLogRate"
        Me.lblLogRate.Size = New System.Drawing.Size(78, 20)
        Me.lblLogRate.TabIndex = 343
        Me.lblLogRate.Text = "Log Rate:"
        '
        'DataGrid
        '
        Me.DataGrid.AllowUserToAddRows = False
        Me.DataGrid.AllowUserToDeleteRows = False
        Me.DataGrid.AllowUserToResizeColumns = False
        Me.DataGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.AliceBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid.CausesValidation = False
        Me.DataGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGrid.Location = New System.Drawing.Point(6, 36)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.ReadOnly = True
        Me.DataGrid.RowHeadersVisible = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGrid.Size = New System.Drawing.Size(921, 143)
        Me.DataGrid.TabIndex = 1
        '
        'ButtonReadLog
        '
        Me.ButtonReadLog.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonReadLog.Location = New System.Drawing.Point(835, 5)
        Me.ButtonReadLog.Name = "ButtonReadLog"
        Me.ButtonReadLog.Size = New System.Drawing.Size(91, 25)
        Me.ButtonReadLog.TabIndex = 341
        Me.ButtonReadLog.Text = "Read Log"
        Me.ButtonReadLog.UseVisualStyleBackColor = False
        '
        'HartInfo
        '
        Me.HartInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.HartInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HartInfo.Controls.Add(Me.Panel8)
        Me.HartInfo.Controls.Add(Me.Panel3)
        Me.HartInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HartInfo.Location = New System.Drawing.Point(4, 28)
        Me.HartInfo.Name = "HartInfo"
        Me.HartInfo.Size = New System.Drawing.Size(946, 229)
        Me.HartInfo.TabIndex = 6
        Me.HartInfo.Text = "Hart Data"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.TextBoxMessage)
        Me.Panel8.Controls.Add(Me.lblConfigCounter)
        Me.Panel8.Controls.Add(Me.CfgChangeCount)
        Me.Panel8.Controls.Add(Me.TextBoxLongTag)
        Me.Panel8.Controls.Add(Me.cboPollingAddress)
        Me.Panel8.Controls.Add(Me.FinalAssyNumber)
        Me.Panel8.Controls.Add(Me.lblPollingAddress)
        Me.Panel8.Controls.Add(Me.lblMessage)
        Me.Panel8.Controls.Add(Me.TextboxTag)
        Me.Panel8.Controls.Add(Me.lblFinalAssemblyNumber)
        Me.Panel8.Controls.Add(Me.lblLongTag)
        Me.Panel8.Controls.Add(Me.lblDescription)
        Me.Panel8.Controls.Add(Me.lblTagNumber)
        Me.Panel8.Controls.Add(Me.TextboxDescription)
        Me.Panel8.Controls.Add(Me.lblDate)
        Me.Panel8.Controls.Add(Me.TagDateDay)
        Me.Panel8.Controls.Add(Me.TagDateyear)
        Me.Panel8.Controls.Add(Me.TagDatemonth)
        Me.Panel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Panel8.Location = New System.Drawing.Point(4, 14)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(515, 210)
        Me.Panel8.TabIndex = 285
        '
        'TextBoxMessage
        '
        Me.TextBoxMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxMessage.Location = New System.Drawing.Point(166, 71)
        Me.TextBoxMessage.MaxLength = 32
        Me.TextBoxMessage.Name = "TextBoxMessage"
        Me.TextBoxMessage.Size = New System.Drawing.Size(337, 21)
        Me.TextBoxMessage.TabIndex = 284
        Me.TextBoxMessage.Text = "???"
        Me.TextBoxMessage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblConfigCounter
        '
        Me.lblConfigCounter.AutoSize = True
        Me.lblConfigCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfigCounter.Location = New System.Drawing.Point(96, 181)
        Me.lblConfigCounter.Name = "lblConfigCounter"
        Me.lblConfigCounter.Size = New System.Drawing.Size(323, 16)
        Me.lblConfigCounter.TabIndex = 299
        Me.lblConfigCounter.Text = "Config  Counter (Changes made via HART interface) :"
        '
        'CfgChangeCount
        '
        Me.CfgChangeCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CfgChangeCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CfgChangeCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CfgChangeCount.ForeColor = System.Drawing.Color.Blue
        Me.CfgChangeCount.Location = New System.Drawing.Point(422, 177)
        Me.CfgChangeCount.Name = "CfgChangeCount"
        Me.CfgChangeCount.Size = New System.Drawing.Size(81, 24)
        Me.CfgChangeCount.TabIndex = 300
        Me.CfgChangeCount.Text = "0"
        Me.CfgChangeCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxLongTag
        '
        Me.TextBoxLongTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxLongTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxLongTag.Location = New System.Drawing.Point(166, 132)
        Me.TextBoxLongTag.MaxLength = 32
        Me.TextBoxLongTag.Name = "TextBoxLongTag"
        Me.TextBoxLongTag.Size = New System.Drawing.Size(337, 21)
        Me.TextBoxLongTag.TabIndex = 283
        Me.TextBoxLongTag.Text = "???"
        Me.TextBoxLongTag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboPollingAddress
        '
        Me.cboPollingAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cboPollingAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPollingAddress.Location = New System.Drawing.Point(397, 41)
        Me.cboPollingAddress.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.cboPollingAddress.Name = "cboPollingAddress"
        Me.cboPollingAddress.Size = New System.Drawing.Size(44, 21)
        Me.cboPollingAddress.TabIndex = 291
        Me.cboPollingAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FinalAssyNumber
        '
        Me.FinalAssyNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FinalAssyNumber.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinalAssyNumber.Location = New System.Drawing.Point(167, 100)
        Me.FinalAssyNumber.Maximum = New Decimal(New Integer() {16777215, 0, 0, 0})
        Me.FinalAssyNumber.Name = "FinalAssyNumber"
        Me.FinalAssyNumber.Size = New System.Drawing.Size(153, 22)
        Me.FinalAssyNumber.TabIndex = 36
        Me.FinalAssyNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPollingAddress
        '
        Me.lblPollingAddress.AutoSize = True
        Me.lblPollingAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblPollingAddress.Location = New System.Drawing.Point(262, 44)
        Me.lblPollingAddress.Name = "lblPollingAddress"
        Me.lblPollingAddress.Size = New System.Drawing.Size(106, 16)
        Me.lblPollingAddress.TabIndex = 290
        Me.lblPollingAddress.Text = "Polling Address:"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblMessage.Location = New System.Drawing.Point(5, 73)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(68, 16)
        Me.lblMessage.TabIndex = 26
        Me.lblMessage.Text = "Message:"
        '
        'TextboxTag
        '
        Me.TextboxTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxTag.Location = New System.Drawing.Point(103, 8)
        Me.TextboxTag.MaxLength = 8
        Me.TextboxTag.Name = "TextboxTag"
        Me.TextboxTag.Size = New System.Drawing.Size(153, 21)
        Me.TextboxTag.TabIndex = 18
        Me.TextboxTag.Text = "???"
        Me.TextboxTag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFinalAssemblyNumber
        '
        Me.lblFinalAssemblyNumber.AutoSize = True
        Me.lblFinalAssemblyNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblFinalAssemblyNumber.Location = New System.Drawing.Point(5, 102)
        Me.lblFinalAssemblyNumber.Name = "lblFinalAssemblyNumber"
        Me.lblFinalAssemblyNumber.Size = New System.Drawing.Size(154, 16)
        Me.lblFinalAssemblyNumber.TabIndex = 24
        Me.lblFinalAssemblyNumber.Text = "Final Assembly Number:"
        '
        'lblLongTag
        '
        Me.lblLongTag.AutoSize = True
        Me.lblLongTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblLongTag.Location = New System.Drawing.Point(5, 134)
        Me.lblLongTag.Name = "lblLongTag"
        Me.lblLongTag.Size = New System.Drawing.Size(69, 16)
        Me.lblLongTag.TabIndex = 28
        Me.lblLongTag.Text = "Long Tag:"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblDescription.Location = New System.Drawing.Point(5, 44)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(79, 16)
        Me.lblDescription.TabIndex = 17
        Me.lblDescription.Text = "Description:"
        '
        'lblTagNumber
        '
        Me.lblTagNumber.AutoSize = True
        Me.lblTagNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagNumber.Location = New System.Drawing.Point(5, 9)
        Me.lblTagNumber.Name = "lblTagNumber"
        Me.lblTagNumber.Size = New System.Drawing.Size(87, 16)
        Me.lblTagNumber.TabIndex = 15
        Me.lblTagNumber.Text = "Tag Number:"
        '
        'TextboxDescription
        '
        Me.TextboxDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxDescription.Location = New System.Drawing.Point(103, 44)
        Me.TextboxDescription.MaxLength = 16
        Me.TextboxDescription.Name = "TextboxDescription"
        Me.TextboxDescription.Size = New System.Drawing.Size(153, 20)
        Me.TextboxDescription.TabIndex = 19
        Me.TextboxDescription.Text = "???"
        Me.TextboxDescription.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblDate.Location = New System.Drawing.Point(262, 10)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(84, 16)
        Me.lblDate.TabIndex = 16
        Me.lblDate.Text = "Date  D/M/Y:"
        '
        'TagDateDay
        '
        Me.TagDateDay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TagDateDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TagDateDay.Location = New System.Drawing.Point(347, 8)
        Me.TagDateDay.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.TagDateDay.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TagDateDay.Name = "TagDateDay"
        Me.TagDateDay.Size = New System.Drawing.Size(44, 21)
        Me.TagDateDay.TabIndex = 20
        Me.TagDateDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TagDateDay.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TagDateyear
        '
        Me.TagDateyear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TagDateyear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TagDateyear.Location = New System.Drawing.Point(447, 8)
        Me.TagDateyear.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.TagDateyear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.TagDateyear.Name = "TagDateyear"
        Me.TagDateyear.Size = New System.Drawing.Size(56, 21)
        Me.TagDateyear.TabIndex = 22
        Me.TagDateyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TagDateyear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'TagDatemonth
        '
        Me.TagDatemonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TagDatemonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TagDatemonth.Location = New System.Drawing.Point(397, 9)
        Me.TagDatemonth.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.TagDatemonth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TagDatemonth.Name = "TagDatemonth"
        Me.TagDatemonth.Size = New System.Drawing.Size(44, 21)
        Me.TagDatemonth.TabIndex = 21
        Me.TagDatemonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TagDatemonth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblTransmitterId)
        Me.Panel3.Controls.Add(Me.lblUN_ID)
        Me.Panel3.Controls.Add(Me.SetSerialNumber)
        Me.Panel3.Controls.Add(Me.lblSerialNumber_1)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.lblTranaducerSerialNumber)
        Me.Panel3.Controls.Add(Me.WriteProtect)
        Me.Panel3.Location = New System.Drawing.Point(525, 14)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(413, 210)
        Me.Panel3.TabIndex = 0
        '
        'lblTransmitterId
        '
        Me.lblTransmitterId.BackColor = System.Drawing.Color.Transparent
        Me.lblTransmitterId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransmitterId.Location = New System.Drawing.Point(12, 10)
        Me.lblTransmitterId.Name = "lblTransmitterId"
        Me.lblTransmitterId.Size = New System.Drawing.Size(174, 20)
        Me.lblTransmitterId.TabIndex = 367
        Me.lblTransmitterId.Text = "Transmitter ID:"
        '
        'lblUN_ID
        '
        Me.lblUN_ID.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblUN_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUN_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUN_ID.ForeColor = System.Drawing.Color.Black
        Me.lblUN_ID.Location = New System.Drawing.Point(15, 33)
        Me.lblUN_ID.Name = "lblUN_ID"
        Me.lblUN_ID.ReadOnly = True
        Me.lblUN_ID.Size = New System.Drawing.Size(239, 29)
        Me.lblUN_ID.TabIndex = 366
        Me.lblUN_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SetSerialNumber
        '
        Me.SetSerialNumber.BackColor = System.Drawing.Color.LemonChiffon
        Me.SetSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetSerialNumber.Location = New System.Drawing.Point(144, 145)
        Me.SetSerialNumber.Name = "SetSerialNumber"
        Me.SetSerialNumber.Size = New System.Drawing.Size(64, 22)
        Me.SetSerialNumber.TabIndex = 365
        Me.SetSerialNumber.Text = "Set"
        Me.SetSerialNumber.UseVisualStyleBackColor = False
        '
        'lblSerialNumber_1
        '
        Me.lblSerialNumber_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSerialNumber_1.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerialNumber_1.ForeColor = System.Drawing.Color.Black
        Me.lblSerialNumber_1.Location = New System.Drawing.Point(15, 145)
        Me.lblSerialNumber_1.Maximum = New Decimal(New Integer() {16777215, 0, 0, 0})
        Me.lblSerialNumber_1.Name = "lblSerialNumber_1"
        Me.lblSerialNumber_1.Size = New System.Drawing.Size(123, 22)
        Me.lblSerialNumber_1.TabIndex = 364
        Me.lblSerialNumber_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 16)
        Me.Label4.TabIndex = 297
        '
        'lblTranaducerSerialNumber
        '
        Me.lblTranaducerSerialNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblTranaducerSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTranaducerSerialNumber.Location = New System.Drawing.Point(12, 122)
        Me.lblTranaducerSerialNumber.Name = "lblTranaducerSerialNumber"
        Me.lblTranaducerSerialNumber.Size = New System.Drawing.Size(204, 20)
        Me.lblTranaducerSerialNumber.TabIndex = 362
        Me.lblTranaducerSerialNumber.Text = "Transducer Serial Number:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'WriteProtect
        '
        Me.WriteProtect.AutoSize = True
        Me.WriteProtect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WriteProtect.Location = New System.Drawing.Point(15, 180)
        Me.WriteProtect.Name = "WriteProtect"
        Me.WriteProtect.Size = New System.Drawing.Size(298, 20)
        Me.WriteProtect.TabIndex = 293
        Me.WriteProtect.Text = "Select Write Protect on HART Communication"
        Me.WriteProtect.UseVisualStyleBackColor = True
        '
        'HartSpec
        '
        Me.HartSpec.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.HartSpec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HartSpec.Controls.Add(Me.PanelHartInfo)
        Me.HartSpec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HartSpec.Location = New System.Drawing.Point(4, 28)
        Me.HartSpec.Name = "HartSpec"
        Me.HartSpec.Size = New System.Drawing.Size(946, 229)
        Me.HartSpec.TabIndex = 7
        Me.HartSpec.Text = "Hart Info/Flags"
        '
        'PanelHartInfo
        '
        Me.PanelHartInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelHartInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHartInfo.Controls.Add(Me.Label3)
        Me.PanelHartInfo.Controls.Add(Me.Label1)
        Me.PanelHartInfo.Controls.Add(Me.PictureBox2)
        Me.PanelHartInfo.Controls.Add(Me.PictureBox1)
        Me.PanelHartInfo.Controls.Add(Me.NoPreAmblesResponce)
        Me.PanelHartInfo.Controls.Add(Me.lblNoPreAmblesRepsonce)
        Me.PanelHartInfo.Controls.Add(Me.Panel13)
        Me.PanelHartInfo.Controls.Add(Me.Panel11)
        Me.PanelHartInfo.Controls.Add(Me.lblHartDevicSpec)
        Me.PanelHartInfo.Controls.Add(Me.NoPreAmblesRequest)
        Me.PanelHartInfo.Controls.Add(Me.lblUnqID)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoUnqID)
        Me.PanelHartInfo.Controls.Add(Me.lblDeviceProfile)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoDeviceProfile)
        Me.PanelHartInfo.Controls.Add(Me.lblExtdDistrID)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoExtdLblDistID)
        Me.PanelHartInfo.Controls.Add(Me.lblExtdManID)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoExtdManfrID)
        Me.PanelHartInfo.Controls.Add(Me.lblextDevStatus)
        Me.PanelHartInfo.Controls.Add(Me.lblExtdDeviceStatus)
        Me.PanelHartInfo.Controls.Add(Me.lblConfigChange)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoConfigChange)
        Me.PanelHartInfo.Controls.Add(Me.lblMaxVar)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoMaxVar)
        Me.PanelHartInfo.Controls.Add(Me.lblID_2)
        Me.PanelHartInfo.Controls.Add(Me.lblID_1)
        Me.PanelHartInfo.Controls.Add(Me.lblID_0)
        Me.PanelHartInfo.Controls.Add(Me.lblinfodeviceID_2)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoNoPreAmbles)
        Me.PanelHartInfo.Controls.Add(Me.lblinfodeviceID_1)
        Me.PanelHartInfo.Controls.Add(Me.lblinfodeviceID_0)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoHardRev)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoDeviceRev)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoSoftRev)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoHartRev)
        Me.PanelHartInfo.Controls.Add(Me.lblShortDeviceID)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoShortID)
        Me.PanelHartInfo.Controls.Add(Me.lblDevRev)
        Me.PanelHartInfo.Controls.Add(Me.lblInfoManftID)
        Me.PanelHartInfo.Controls.Add(Me.lblManfID)
        Me.PanelHartInfo.Controls.Add(Me.lblSoftWareRev)
        Me.PanelHartInfo.Controls.Add(Me.lblHartVersion)
        Me.PanelHartInfo.Controls.Add(Me.lblHardwareRev)
        Me.PanelHartInfo.ForeColor = System.Drawing.Color.Black
        Me.PanelHartInfo.Location = New System.Drawing.Point(6, 3)
        Me.PanelHartInfo.Name = "PanelHartInfo"
        Me.PanelHartInfo.Size = New System.Drawing.Size(932, 222)
        Me.PanelHartInfo.TabIndex = 289
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(323, 192)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 16)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "= Off"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(323, 169)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 16)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "= On"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.SysaRex.My.Resources.Resources.stateoff
        Me.PictureBox2.Location = New System.Drawing.Point(299, 190)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 85
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.SysaRex.My.Resources.Resources.stateon
        Me.PictureBox1.Location = New System.Drawing.Point(299, 166)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 84
        Me.PictureBox1.TabStop = False
        '
        'NoPreAmblesResponce
        '
        Me.NoPreAmblesResponce.AutoSize = True
        Me.NoPreAmblesResponce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoPreAmblesResponce.ForeColor = System.Drawing.Color.Black
        Me.NoPreAmblesResponce.Location = New System.Drawing.Point(342, 117)
        Me.NoPreAmblesResponce.Name = "NoPreAmblesResponce"
        Me.NoPreAmblesResponce.Size = New System.Drawing.Size(31, 13)
        Me.NoPreAmblesResponce.TabIndex = 72
        Me.NoPreAmblesResponce.Text = "????"
        '
        'lblNoPreAmblesRepsonce
        '
        Me.lblNoPreAmblesRepsonce.AutoSize = True
        Me.lblNoPreAmblesRepsonce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoPreAmblesRepsonce.Location = New System.Drawing.Point(198, 117)
        Me.lblNoPreAmblesRepsonce.Name = "lblNoPreAmblesRepsonce"
        Me.lblNoPreAmblesRepsonce.Size = New System.Drawing.Size(138, 13)
        Me.lblNoPreAmblesRepsonce.TabIndex = 71
        Me.lblNoPreAmblesRepsonce.Text = "No of PreAmbles Responce"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Panel24)
        Me.Panel13.Controls.Add(Me.Panel25)
        Me.Panel13.Controls.Add(Me.Panel26)
        Me.Panel13.Controls.Add(Me.Panel27)
        Me.Panel13.Controls.Add(Me.Panel28)
        Me.Panel13.Controls.Add(Me.Panel29)
        Me.Panel13.Controls.Add(Me.Panel30)
        Me.Panel13.Controls.Add(Me.Panel31)
        Me.Panel13.Controls.Add(Me.lblExtendedDevStatus)
        Me.Panel13.Location = New System.Drawing.Point(657, 3)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(272, 214)
        Me.Panel13.TabIndex = 70
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.Transparent
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel24.Controls.Add(Me.lblMaintenaceRequired)
        Me.Panel24.Controls.Add(Me.EXDevStaBit0PicBox)
        Me.Panel24.Location = New System.Drawing.Point(0, 184)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(272, 24)
        Me.Panel24.TabIndex = 91
        '
        'lblMaintenaceRequired
        '
        Me.lblMaintenaceRequired.AutoSize = True
        Me.lblMaintenaceRequired.BackColor = System.Drawing.Color.Transparent
        Me.lblMaintenaceRequired.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblMaintenaceRequired.Enabled = False
        Me.lblMaintenaceRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaintenaceRequired.ForeColor = System.Drawing.Color.Gray
        Me.lblMaintenaceRequired.Location = New System.Drawing.Point(0, 0)
        Me.lblMaintenaceRequired.Name = "lblMaintenaceRequired"
        Me.lblMaintenaceRequired.Size = New System.Drawing.Size(231, 13)
        Me.lblMaintenaceRequired.TabIndex = 87
        Me.lblMaintenaceRequired.Text = "Maintenance Required (Not supported):"
        '
        'EXDevStaBit0PicBox
        '
        Me.EXDevStaBit0PicBox.Image = CType(resources.GetObject("EXDevStaBit0PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit0PicBox.Location = New System.Drawing.Point(233, 2)
        Me.EXDevStaBit0PicBox.Name = "EXDevStaBit0PicBox"
        Me.EXDevStaBit0PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit0PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit0PicBox.TabIndex = 86
        Me.EXDevStaBit0PicBox.TabStop = False
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.Transparent
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel25.Controls.Add(Me.lblDeviceVariableAlert)
        Me.Panel25.Controls.Add(Me.EXDevStaBit1PicBox)
        Me.Panel25.Location = New System.Drawing.Point(0, 160)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(272, 24)
        Me.Panel25.TabIndex = 90
        '
        'lblDeviceVariableAlert
        '
        Me.lblDeviceVariableAlert.AutoSize = True
        Me.lblDeviceVariableAlert.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDeviceVariableAlert.Location = New System.Drawing.Point(0, 0)
        Me.lblDeviceVariableAlert.Name = "lblDeviceVariableAlert"
        Me.lblDeviceVariableAlert.Size = New System.Drawing.Size(164, 16)
        Me.lblDeviceVariableAlert.TabIndex = 86
        Me.lblDeviceVariableAlert.Text = "Device Variable Alert :"
        '
        'EXDevStaBit1PicBox
        '
        Me.EXDevStaBit1PicBox.Image = CType(resources.GetObject("EXDevStaBit1PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit1PicBox.Location = New System.Drawing.Point(233, 2)
        Me.EXDevStaBit1PicBox.Name = "EXDevStaBit1PicBox"
        Me.EXDevStaBit1PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit1PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit1PicBox.TabIndex = 85
        Me.EXDevStaBit1PicBox.TabStop = False
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.Transparent
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel26.Controls.Add(Me.lblOutsideTempRange)
        Me.Panel26.Controls.Add(Me.EXDevStaBit2PicBox)
        Me.Panel26.Location = New System.Drawing.Point(0, 136)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(272, 24)
        Me.Panel26.TabIndex = 89
        '
        'lblOutsideTempRange
        '
        Me.lblOutsideTempRange.AutoSize = True
        Me.lblOutsideTempRange.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblOutsideTempRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutsideTempRange.Location = New System.Drawing.Point(0, 0)
        Me.lblOutsideTempRange.Name = "lblOutsideTempRange"
        Me.lblOutsideTempRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOutsideTempRange.Size = New System.Drawing.Size(219, 13)
        Me.lblOutsideTempRange.TabIndex = 85
        Me.lblOutsideTempRange.Text = "Outside Ambient Temperature Range:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'EXDevStaBit2PicBox
        '
        Me.EXDevStaBit2PicBox.Image = CType(resources.GetObject("EXDevStaBit2PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit2PicBox.Location = New System.Drawing.Point(233, 2)
        Me.EXDevStaBit2PicBox.Name = "EXDevStaBit2PicBox"
        Me.EXDevStaBit2PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit2PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit2PicBox.TabIndex = 84
        Me.EXDevStaBit2PicBox.TabStop = False
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.Transparent
        Me.Panel27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel27.Controls.Add(Me.lblSensorIsolated)
        Me.Panel27.Controls.Add(Me.EXDevStaBit3PicBox)
        Me.Panel27.Location = New System.Drawing.Point(0, 112)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(272, 24)
        Me.Panel27.TabIndex = 88
        '
        'lblSensorIsolated
        '
        Me.lblSensorIsolated.AutoSize = True
        Me.lblSensorIsolated.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblSensorIsolated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensorIsolated.Location = New System.Drawing.Point(0, 0)
        Me.lblSensorIsolated.Name = "lblSensorIsolated"
        Me.lblSensorIsolated.Size = New System.Drawing.Size(227, 15)
        Me.lblSensorIsolated.TabIndex = 84
        Me.lblSensorIsolated.Text = "Sensor Isolated, signal (TV) Fixed:"
        '
        'EXDevStaBit3PicBox
        '
        Me.EXDevStaBit3PicBox.Image = CType(resources.GetObject("EXDevStaBit3PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit3PicBox.Location = New System.Drawing.Point(233, 1)
        Me.EXDevStaBit3PicBox.Name = "EXDevStaBit3PicBox"
        Me.EXDevStaBit3PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit3PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit3PicBox.TabIndex = 83
        Me.EXDevStaBit3PicBox.TabStop = False
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.Transparent
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel28.Controls.Add(Me.lblNotDef_4)
        Me.Panel28.Controls.Add(Me.EXDevStaBit4PicBox)
        Me.Panel28.Location = New System.Drawing.Point(0, 88)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(272, 24)
        Me.Panel28.TabIndex = 87
        '
        'lblNotDef_4
        '
        Me.lblNotDef_4.AutoSize = True
        Me.lblNotDef_4.BackColor = System.Drawing.Color.Transparent
        Me.lblNotDef_4.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNotDef_4.Enabled = False
        Me.lblNotDef_4.ForeColor = System.Drawing.Color.Gray
        Me.lblNotDef_4.Location = New System.Drawing.Point(0, 0)
        Me.lblNotDef_4.Name = "lblNotDef_4"
        Me.lblNotDef_4.Size = New System.Drawing.Size(94, 16)
        Me.lblNotDef_4.TabIndex = 83
        Me.lblNotDef_4.Text = "Not Defined:"
        '
        'EXDevStaBit4PicBox
        '
        Me.EXDevStaBit4PicBox.Image = CType(resources.GetObject("EXDevStaBit4PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit4PicBox.Location = New System.Drawing.Point(233, 2)
        Me.EXDevStaBit4PicBox.Name = "EXDevStaBit4PicBox"
        Me.EXDevStaBit4PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit4PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit4PicBox.TabIndex = 82
        Me.EXDevStaBit4PicBox.TabStop = False
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.Transparent
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel29.Controls.Add(Me.lblNotDef_3)
        Me.Panel29.Controls.Add(Me.EXDevStaBit5PicBox)
        Me.Panel29.Location = New System.Drawing.Point(0, 64)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(272, 24)
        Me.Panel29.TabIndex = 86
        '
        'lblNotDef_3
        '
        Me.lblNotDef_3.AutoSize = True
        Me.lblNotDef_3.BackColor = System.Drawing.Color.Transparent
        Me.lblNotDef_3.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNotDef_3.Enabled = False
        Me.lblNotDef_3.ForeColor = System.Drawing.Color.Gray
        Me.lblNotDef_3.Location = New System.Drawing.Point(0, 0)
        Me.lblNotDef_3.Name = "lblNotDef_3"
        Me.lblNotDef_3.Size = New System.Drawing.Size(94, 16)
        Me.lblNotDef_3.TabIndex = 82
        Me.lblNotDef_3.Text = "Not Defined:"
        '
        'EXDevStaBit5PicBox
        '
        Me.EXDevStaBit5PicBox.Image = CType(resources.GetObject("EXDevStaBit5PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit5PicBox.Location = New System.Drawing.Point(233, 2)
        Me.EXDevStaBit5PicBox.Name = "EXDevStaBit5PicBox"
        Me.EXDevStaBit5PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit5PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit5PicBox.TabIndex = 81
        Me.EXDevStaBit5PicBox.TabStop = False
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.Transparent
        Me.Panel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel30.Controls.Add(Me.lblNotDef_2)
        Me.Panel30.Controls.Add(Me.EXDevStaBit6PicBox)
        Me.Panel30.Location = New System.Drawing.Point(0, 40)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(272, 24)
        Me.Panel30.TabIndex = 85
        '
        'lblNotDef_2
        '
        Me.lblNotDef_2.AutoSize = True
        Me.lblNotDef_2.BackColor = System.Drawing.Color.Transparent
        Me.lblNotDef_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNotDef_2.Enabled = False
        Me.lblNotDef_2.ForeColor = System.Drawing.Color.Gray
        Me.lblNotDef_2.Location = New System.Drawing.Point(0, 0)
        Me.lblNotDef_2.Name = "lblNotDef_2"
        Me.lblNotDef_2.Size = New System.Drawing.Size(94, 16)
        Me.lblNotDef_2.TabIndex = 79
        Me.lblNotDef_2.Text = "Not Defined:"
        '
        'EXDevStaBit6PicBox
        '
        Me.EXDevStaBit6PicBox.Image = CType(resources.GetObject("EXDevStaBit6PicBox.Image"), System.Drawing.Image)
        Me.EXDevStaBit6PicBox.Location = New System.Drawing.Point(233, 2)
        Me.EXDevStaBit6PicBox.Name = "EXDevStaBit6PicBox"
        Me.EXDevStaBit6PicBox.Size = New System.Drawing.Size(20, 20)
        Me.EXDevStaBit6PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.EXDevStaBit6PicBox.TabIndex = 80
        Me.EXDevStaBit6PicBox.TabStop = False
        '
        'Panel31
        '
        Me.Panel31.BackColor = System.Drawing.Color.Transparent
        Me.Panel31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel31.Controls.Add(Me.EXDevStaBit7PicBox)
    End Sub
End Class
