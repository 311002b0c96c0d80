<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DM645TM
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.statusStripConnectionStatus = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.toolStripStatusConnectionLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusSoftwareVersion = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusDeviceLinked = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLinked = New System.Windows.Forms.ToolStripStatusLabel
        Me.Label48 = New System.Windows.Forms.Label
        Me.Button1Cal249R = New System.Windows.Forms.Button
        Me.ButtonCal100R = New System.Windows.Forms.Button
        Me.ButtonCal0mV = New System.Windows.Forms.Button
        Me.ButtonCal200mV = New System.Windows.Forms.Button
        Me.PanelCal = New System.Windows.Forms.Panel
        Me.PanelMaxMin = New System.Windows.Forms.Panel
        Me.ButtonClrMaxMin = New System.Windows.Forms.Button
        Me.ButtonMax = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDeviceLongitude = New System.Windows.Forms.Label
        Me.lblDeviceLatitude = New System.Windows.Forms.Label
        Me.butLookUpLocation = New System.Windows.Forms.Button
        Me.lblDeviceLocationHeader = New System.Windows.Forms.Label
        Me.lblDeviceIdentity = New System.Windows.Forms.Label
        Me.lblDeviceIdentityHeader = New System.Windows.Forms.Label
        Me.lblDeviceLogCountHeader = New System.Windows.Forms.Label
        Me.lblDeviceLogCount = New System.Windows.Forms.Label
        Me.lblDeviceLogType = New System.Windows.Forms.Label
        Me.lblDeviceLogTypeHeader = New System.Windows.Forms.Label
        Me.lblDeviceDelayStartHeader = New System.Windows.Forms.Label
        Me.lblDeviceDelayStart = New System.Windows.Forms.Label
        Me.lblDeviceDateTime = New System.Windows.Forms.Label
        Me.lblDeviceMaxReading = New System.Windows.Forms.Label
        Me.lblDeviceMinReading = New System.Windows.Forms.Label
        Me.lblDeviceLogRate = New System.Windows.Forms.Label
        Me.lblDeviceContact = New System.Windows.Forms.Label
        Me.lblDeviceTag = New System.Windows.Forms.Label
        Me.lblDeviceDateTimeHeader = New System.Windows.Forms.Label
        Me.lblDeviceMaxReadingHeader = New System.Windows.Forms.Label
        Me.lblDeviceMinReadingHeader = New System.Windows.Forms.Label
        Me.lblDeviceLogRateHeader = New System.Windows.Forms.Label
        Me.lblDeviceContactHeader = New System.Windows.Forms.Label
        Me.lblDeviceTagHeader = New System.Windows.Forms.Label
        Me.information = New System.Windows.Forms.Label
        Me.labelWriteReply = New System.Windows.Forms.TextBox
        Me.statusStripConnectionStatus.SuspendLayout()
        Me.PanelCal.SuspendLayout()
        Me.PanelMaxMin.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'statusStripConnectionStatus
        '
        Me.statusStripConnectionStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.toolStripStatusConnectionLabel, Me.ToolStripStatusLabel2, Me.ToolStripStatusSoftwareVersion, Me.ToolStripStatusDeviceLinked, Me.ToolStripStatusLinked})
        Me.statusStripConnectionStatus.Location = New System.Drawing.Point(0, 483)
        Me.statusStripConnectionStatus.Name = "statusStripConnectionStatus"
        Me.statusStripConnectionStatus.Size = New System.Drawing.Size(875, 24)
        Me.statusStripConnectionStatus.TabIndex = 20
        Me.statusStripConnectionStatus.Text = "statusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(53, 19)
        Me.ToolStripStatusLabel1.Text = "Comms"
        '
        'toolStripStatusConnectionLabel
        '
        Me.toolStripStatusConnectionLabel.ActiveLinkColor = System.Drawing.Color.White
        Me.toolStripStatusConnectionLabel.BackColor = System.Drawing.Color.White
        Me.toolStripStatusConnectionLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.toolStripStatusConnectionLabel.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.toolStripStatusConnectionLabel.Name = "toolStripStatusConnectionLabel"
        Me.toolStripStatusConnectionLabel.Size = New System.Drawing.Size(83, 19)
        Me.toolStripStatusConnectionLabel.Text = "Disconnected"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStripStatusLabel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(82, 19)
        Me.ToolStripStatusLabel2.Text = "Reader FwVer"
        '
        'ToolStripStatusSoftwareVersion
        '
        Me.ToolStripStatusSoftwareVersion.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusSoftwareVersion.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusSoftwareVersion.Name = "ToolStripStatusSoftwareVersion"
        Me.ToolStripStatusSoftwareVersion.Size = New System.Drawing.Size(26, 19)
        Me.ToolStripStatusSoftwareVersion.Text = "???"
        '
        'ToolStripStatusDeviceLinked
        '
        Me.ToolStripStatusDeviceLinked.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStripStatusDeviceLinked.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusDeviceLinked.Name = "ToolStripStatusDeviceLinked"
        Me.ToolStripStatusDeviceLinked.Size = New System.Drawing.Size(49, 19)
        Me.ToolStripStatusDeviceLinked.Text = "Device "
        '
        'ToolStripStatusLinked
        '
        Me.ToolStripStatusLinked.ActiveLinkColor = System.Drawing.Color.White
        Me.ToolStripStatusLinked.BackColor = System.Drawing.Color.White
        Me.ToolStripStatusLinked.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLinked.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLinked.Name = "ToolStripStatusLinked"
        Me.ToolStripStatusLinked.Size = New System.Drawing.Size(65, 19)
        Me.ToolStripStatusLinked.Text = "No Device"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(4, -1)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(89, 18)
        Me.Label48.TabIndex = 124
        Me.Label48.Text = "Calibration"
        '
        'Button1Cal249R
        '
        Me.Button1Cal249R.BackColor = System.Drawing.Color.MistyRose
        Me.Button1Cal249R.Location = New System.Drawing.Point(17, 33)
        Me.Button1Cal249R.Name = "Button1Cal249R"
        Me.Button1Cal249R.Size = New System.Drawing.Size(142, 28)
        Me.Button1Cal249R.TabIndex = 164
        Me.Button1Cal249R.Text = "CAL 249R"
        Me.Button1Cal249R.UseVisualStyleBackColor = False
        '
        'ButtonCal100R
        '
        Me.ButtonCal100R.BackColor = System.Drawing.Color.MistyRose
        Me.ButtonCal100R.Location = New System.Drawing.Point(17, 81)
        Me.ButtonCal100R.Name = "ButtonCal100R"
        Me.ButtonCal100R.Size = New System.Drawing.Size(142, 28)
        Me.ButtonCal100R.TabIndex = 165
        Me.ButtonCal100R.Text = "CAL 100R"
        Me.ButtonCal100R.UseVisualStyleBackColor = False
        '
        'ButtonCal0mV
        '
        Me.ButtonCal0mV.BackColor = System.Drawing.Color.SeaShell
        Me.ButtonCal0mV.Location = New System.Drawing.Point(18, 190)
        Me.ButtonCal0mV.Name = "ButtonCal0mV"
        Me.ButtonCal0mV.Size = New System.Drawing.Size(142, 28)
        Me.ButtonCal0mV.TabIndex = 168
        Me.ButtonCal0mV.Text = "CAL 0mV"
        Me.ButtonCal0mV.UseVisualStyleBackColor = False
        '
        'ButtonCal200mV
        '
        Me.ButtonCal200mV.BackColor = System.Drawing.Color.SeaShell
        Me.ButtonCal200mV.Location = New System.Drawing.Point(18, 235)
        Me.ButtonCal200mV.Name = "ButtonCal200mV"
        Me.ButtonCal200mV.Size = New System.Drawing.Size(142, 28)
        Me.ButtonCal200mV.TabIndex = 171
        Me.ButtonCal200mV.Text = "CAL 100mV"
        Me.ButtonCal200mV.UseVisualStyleBackColor = False
        '
        'PanelCal
        '
        Me.PanelCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelCal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCal.Controls.Add(Me.ButtonCal200mV)
        Me.PanelCal.Controls.Add(Me.ButtonCal0mV)
        Me.PanelCal.Controls.Add(Me.ButtonCal100R)
        Me.PanelCal.Controls.Add(Me.Button1Cal249R)
        Me.PanelCal.Controls.Add(Me.Label48)
        Me.PanelCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelCal.Location = New System.Drawing.Point(684, 9)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(176, 301)
        Me.PanelCal.TabIndex = 21
        '
        'PanelMaxMin
        '
        Me.PanelMaxMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PanelMaxMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMaxMin.Controls.Add(Me.ButtonClrMaxMin)
        Me.PanelMaxMin.Controls.Add(Me.ButtonMax)
        Me.PanelMaxMin.Controls.Add(Me.Label1)
        Me.PanelMaxMin.Location = New System.Drawing.Point(684, 316)
        Me.PanelMaxMin.Name = "PanelMaxMin"
        Me.PanelMaxMin.Size = New System.Drawing.Size(176, 159)
        Me.PanelMaxMin.TabIndex = 200
        '
        'ButtonClrMaxMin
        '
        Me.ButtonClrMaxMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClrMaxMin.Location = New System.Drawing.Point(17, 86)
        Me.ButtonClrMaxMin.Name = "ButtonClrMaxMin"
        Me.ButtonClrMaxMin.Size = New System.Drawing.Size(142, 28)
        Me.ButtonClrMaxMin.TabIndex = 416
        Me.ButtonClrMaxMin.Text = "Clear MaxMin"
        Me.ButtonClrMaxMin.UseVisualStyleBackColor = True
        '
        'ButtonMax
        '
        Me.ButtonMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMax.Location = New System.Drawing.Point(17, 38)
        Me.ButtonMax.Name = "ButtonMax"
        Me.ButtonMax.Size = New System.Drawing.Size(142, 28)
        Me.ButtonMax.TabIndex = 415
        Me.ButtonMax.Text = "Activate Max/Min"
        Me.ButtonMax.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 18)
        Me.Label1.TabIndex = 409
        Me.Label1.Text = "Max Min"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblDeviceLongitude)
        Me.Panel1.Controls.Add(Me.lblDeviceLatitude)
        Me.Panel1.Controls.Add(Me.butLookUpLocation)
        Me.Panel1.Controls.Add(Me.lblDeviceLocationHeader)
        Me.Panel1.Controls.Add(Me.lblDeviceIdentity)
        Me.Panel1.Controls.Add(Me.lblDeviceIdentityHeader)
        Me.Panel1.Controls.Add(Me.lblDeviceLogCountHeader)
        Me.Panel1.Controls.Add(Me.lblDeviceLogCount)
        Me.Panel1.Controls.Add(Me.lblDeviceLogType)
        Me.Panel1.Controls.Add(Me.lblDeviceLogTypeHeader)
        Me.Panel1.Controls.Add(Me.lblDeviceDelayStartHeader)
        Me.Panel1.Controls.Add(Me.lblDeviceDelayStart)
        Me.Panel1.Controls.Add(Me.lblDeviceDateTime)
        Me.Panel1.Controls.Add(Me.lblDeviceMaxReading)
        Me.Panel1.Controls.Add(Me.lblDeviceMinReading)
        Me.Panel1.Controls.Add(Me.lblDeviceLogRate)
        Me.Panel1.Controls.Add(Me.lblDeviceContact)
        Me.Panel1.Controls.Add(Me.lblDeviceTag)
        Me.Panel1.Controls.Add(Me.lblDeviceDateTimeHeader)
        Me.Panel1.Controls.Add(Me.lblDeviceMaxReadingHeader)
        Me.Panel1.Controls.Add(Me.lblDeviceMinReadingHeader)
        Me.Panel1.Controls.Add(Me.lblDeviceLogRateHeader)
        Me.Panel1.Controls.Add(Me.lblDeviceContactHeader)
        Me.Panel1.Controls.Add(Me.lblDeviceTagHeader)
        Me.Panel1.Controls.Add(Me.information)
        Me.Panel1.Controls.Add(Me.labelWriteReply)
        Me.Panel1.Location = New System.Drawing.Point(12, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(652, 466)
        Me.Panel1.TabIndex = 201
        '
        'lblDeviceLongitude
        '
        Me.lblDeviceLongitude.BackColor = System.Drawing.Color.DimGray
        Me.lblDeviceLongitude.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviceLongitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblDeviceLongitude.ForeColor = System.Drawing.Color.White
        Me.lblDeviceLongitude.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceLongitude.Location = New System.Drawing.Point(354, 146)
        Me.lblDeviceLongitude.Name = "lblDeviceLongitude"
        Me.lblDeviceLongitude.Size = New System.Drawing.Size(203, 23)
        Me.lblDeviceLongitude.TabIndex = 530
        Me.lblDeviceLongitude.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDeviceLongitude.UseMnemonic = False
        '
        'lblDeviceLatitude
        '
        Me.lblDeviceLatitude.BackColor = System.Drawing.Color.DimGray
        Me.lblDeviceLatitude.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviceLatitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblDeviceLatitude.ForeColor = System.Drawing.Color.White
        Me.lblDeviceLatitude.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceLatitude.Location = New System.Drawing.Point(354, 91)
        Me.lblDeviceLatitude.Name = "lblDeviceLatitude"
        Me.lblDeviceLatitude.Size = New System.Drawing.Size(203, 23)
        Me.lblDeviceLatitude.TabIndex = 532
        Me.lblDeviceLatitude.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDeviceLatitude.UseMnemonic = False
        '
        'butLookUpLocation
        '
        Me.butLookUpLocation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.butLookUpLocation.Location = New System.Drawing.Point(576, 111)
        Me.butLookUpLocation.Name = "butLookUpLocation"
        Me.butLookUpLocation.Size = New System.Drawing.Size(56, 58)
        Me.butLookUpLocation.TabIndex = 531
        Me.butLookUpLocation.Text = "Look Up"
        Me.butLookUpLocation.UseVisualStyleBackColor = True
        '
        'lblDeviceLocationHeader
        '
        Me.lblDeviceLocationHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblDeviceLocationHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblDeviceLocationHeader.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceLocationHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceLocationHeader.Location = New System.Drawing.Point(351, 68)
        Me.lblDeviceLocationHeader.Name = "lblDeviceLocationHeader"
        Me.lblDeviceLocationHeader.Size = New System.Drawing.Size(256, 23)
        Me.lblDeviceLocationHeader.TabIndex = 529
        Me.lblDeviceLocationHeader.Text = "Location (Latitude, Longitude) :"
        '
        'lblDeviceIdentity
        '
        Me.lblDeviceIdentity.BackColor = System.Drawing.Color.DimGray
        Me.lblDeviceIdentity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviceIdentity.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblDeviceIdentity.ForeColor = System.Drawing.Color.White
        Me.lblDeviceIdentity.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceIdentity.Location = New System.Drawing.Point(17, 91)
        Me.lblDeviceIdentity.Name = "lblDeviceIdentity"
        Me.lblDeviceIdentity.Size = New System.Drawing.Size(320, 23)
        Me.lblDeviceIdentity.TabIndex = 528
        Me.lblDeviceIdentity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeviceIdentityHeader
        '
        Me.lblDeviceIdentityHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblDeviceIdentityHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblDeviceIdentityHeader.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceIdentityHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceIdentityHeader.Location = New System.Drawing.Point(20, 68)
        Me.lblDeviceIdentityHeader.Name = "lblDeviceIdentityHeader"
        Me.lblDeviceIdentityHeader.Size = New System.Drawing.Size(299, 23)
        Me.lblDeviceIdentityHeader.TabIndex = 527
        Me.lblDeviceIdentityHeader.Text = "Device Identity:"
        '
        'lblDeviceLogCountHeader
        '
        Me.lblDeviceLogCountHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblDeviceLogCountHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblDeviceLogCountHeader.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceLogCountHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceLogCountHeader.Location = New System.Drawing.Point(447, 241)
        Me.lblDeviceLogCountHeader.Name = "lblDeviceLogCountHeader"
        Me.lblDeviceLogCountHeader.Size = New System.Drawing.Size(144, 23)
        Me.lblDeviceLogCountHeader.TabIndex = 526
        Me.lblDeviceLogCountHeader.Text = "Log Count :"
        '
        'lblDeviceLogCount
        '
        Me.lblDeviceLogCount.BackColor = System.Drawing.Color.DimGray
        Me.lblDeviceLogCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviceLogCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblDeviceLogCount.ForeColor = System.Drawing.Color.White
        Me.lblDeviceLogCount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceLogCount.Location = New System.Drawing.Point(441, 266)
        Me.lblDeviceLogCount.Name = "lblDeviceLogCount"
        Me.lblDeviceLogCount.Size = New System.Drawing.Size(192, 23)
        Me.lblDeviceLogCount.TabIndex = 525
        Me.lblDeviceLogCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeviceLogType
        '
        Me.lblDeviceLogType.BackColor = System.Drawing.Color.DimGray
        Me.lblDeviceLogType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviceLogType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblDeviceLogType.ForeColor = System.Drawing.Color.White
        Me.lblDeviceLogType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceLogType.Location = New System.Drawing.Point(248, 266)
        Me.lblDeviceLogType.Name = "lblDeviceLogType"
        Me.lblDeviceLogType.Size = New System.Drawing.Size(174, 23)
        Me.lblDeviceLogType.TabIndex = 524
        Me.lblDeviceLogType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeviceLogTypeHeader
        '
        Me.lblDeviceLogTypeHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblDeviceLogTypeHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblDeviceLogTypeHeader.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceLogTypeHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceLogTypeHeader.Location = New System.Drawing.Point(245, 241)
        Me.lblDeviceLogTypeHeader.Name = "lblDeviceLogTypeHeader"
        Me.lblDeviceLogTypeHeader.Size = New System.Drawing.Size(144, 25)
        Me.lblDeviceLogTypeHeader.TabIndex = 523
        Me.lblDeviceLogTypeHeader.Text = "Log Type :"
        '
        'lblDeviceDelayStartHeader
        '
        Me.lblDeviceDelayStartHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblDeviceDelayStartHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblDeviceDelayStartHeader.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceDelayStartHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceDelayStartHeader.Location = New System.Drawing.Point(352, 394)
        Me.lblDeviceDelayStartHeader.Name = "lblDeviceDelayStartHeader"
        Me.lblDeviceDelayStartHeader.Size = New System.Drawing.Size(226, 23)
        Me.lblDeviceDelayStartHeader.TabIndex = 522
        Me.lblDeviceDelayStartHeader.Text = "Delayed Start :"
        '
        'lblDeviceDelayStart
        '
        Me.lblDeviceDelayStart.BackColor = System.Drawing.Color.DimGray
        Me.lblDeviceDelayStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviceDelayStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblDeviceDelayStart.ForeColor = System.Drawing.Color.White
        Me.lblDeviceDelayStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceDelayStart.Location = New System.Drawing.Point(339, 417)
        Me.lblDeviceDelayStart.Name = "lblDeviceDelayStart"
        Me.lblDeviceDelayStart.Size = New System.Drawing.Size(294, 23)
        Me.lblDeviceDelayStart.TabIndex = 521
        Me.lblDeviceDelayStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeviceDateTime
        '
        Me.lblDeviceDateTime.BackColor = System.Drawing.Color.DimGray
        Me.lblDeviceDateTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviceDateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblDeviceDateTime.ForeColor = System.Drawing.Color.White
        Me.lblDeviceDateTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceDateTime.Location = New System.Drawing.Point(18, 417)
        Me.lblDeviceDateTime.Name = "lblDeviceDateTime"
        Me.lblDeviceDateTime.Size = New System.Drawing.Size(305, 23)
        Me.lblDeviceDateTime.TabIndex = 520
        Me.lblDeviceDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeviceMaxReading
        '
        Me.lblDeviceMaxReading.BackColor = System.Drawing.Color.DimGray
        Me.lblDeviceMaxReading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviceMaxReading.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblDeviceMaxReading.ForeColor = System.Drawing.Color.White
        Me.lblDeviceMaxReading.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceMaxReading.Location = New System.Drawing.Point(18, 366)
        Me.lblDeviceMaxReading.Name = "lblDeviceMaxReading"
        Me.lblDeviceMaxReading.Size = New System.Drawing.Size(615, 23)
        Me.lblDeviceMaxReading.TabIndex = 519
        Me.lblDeviceMaxReading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeviceMinReading
        '
        Me.lblDeviceMinReading.BackColor = System.Drawing.Color.DimGray
        Me.lblDeviceMinReading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviceMinReading.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblDeviceMinReading.ForeColor = System.Drawing.Color.White
        Me.lblDeviceMinReading.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceMinReading.Location = New System.Drawing.Point(18, 321)
        Me.lblDeviceMinReading.Name = "lblDeviceMinReading"
        Me.lblDeviceMinReading.Size = New System.Drawing.Size(615, 23)
        Me.lblDeviceMinReading.TabIndex = 518
        Me.lblDeviceMinReading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeviceLogRate
        '
        Me.lblDeviceLogRate.BackColor = System.Drawing.Color.DimGray
        Me.lblDeviceLogRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviceLogRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblDeviceLogRate.ForeColor = System.Drawing.Color.White
        Me.lblDeviceLogRate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceLogRate.Location = New System.Drawing.Point(18, 266)
        Me.lblDeviceLogRate.Name = "lblDeviceLogRate"
        Me.lblDeviceLogRate.Size = New System.Drawing.Size(206, 23)
        Me.lblDeviceLogRate.TabIndex = 517
        Me.lblDeviceLogRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeviceContact
        '
        Me.lblDeviceContact.BackColor = System.Drawing.Color.DimGray
        Me.lblDeviceContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviceContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblDeviceContact.ForeColor = System.Drawing.Color.White
        Me.lblDeviceContact.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceContact.Location = New System.Drawing.Point(17, 146)
        Me.lblDeviceContact.Name = "lblDeviceContact"
        Me.lblDeviceContact.Size = New System.Drawing.Size(317, 23)
        Me.lblDeviceContact.TabIndex = 516
        Me.lblDeviceContact.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeviceTag
        '
        Me.lblDeviceTag.BackColor = System.Drawing.Color.DimGray
        Me.lblDeviceTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeviceTag.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblDeviceTag.ForeColor = System.Drawing.Color.White
        Me.lblDeviceTag.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceTag.Location = New System.Drawing.Point(17, 201)
        Me.lblDeviceTag.Name = "lblDeviceTag"
        Me.lblDeviceTag.Size = New System.Drawing.Size(320, 23)
        Me.lblDeviceTag.TabIndex = 515
        Me.lblDeviceTag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeviceDateTimeHeader
        '
        Me.lblDeviceDateTimeHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblDeviceDateTimeHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblDeviceDateTimeHeader.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceDateTimeHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceDateTimeHeader.Location = New System.Drawing.Point(21, 394)
        Me.lblDeviceDateTimeHeader.Name = "lblDeviceDateTimeHeader"
        Me.lblDeviceDateTimeHeader.Size = New System.Drawing.Size(302, 23)
        Me.lblDeviceDateTimeHeader.TabIndex = 514
        Me.lblDeviceDateTimeHeader.Text = "Device Time && Date :"
        '
        'lblDeviceMaxReadingHeader
        '
        Me.lblDeviceMaxReadingHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblDeviceMaxReadingHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblDeviceMaxReadingHeader.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceMaxReadingHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceMaxReadingHeader.Location = New System.Drawing.Point(21, 346)
        Me.lblDeviceMaxReadingHeader.Name = "lblDeviceMaxReadingHeader"
        Me.lblDeviceMaxReadingHeader.Size = New System.Drawing.Size(299, 20)
        Me.lblDeviceMaxReadingHeader.TabIndex = 513
        Me.lblDeviceMaxReadingHeader.Text = "Max Reading :"
        '
        'lblDeviceMinReadingHeader
        '
        Me.lblDeviceMinReadingHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblDeviceMinReadingHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblDeviceMinReadingHeader.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceMinReadingHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceMinReadingHeader.Location = New System.Drawing.Point(21, 298)
        Me.lblDeviceMinReadingHeader.Name = "lblDeviceMinReadingHeader"
        Me.lblDeviceMinReadingHeader.Size = New System.Drawing.Size(302, 23)
        Me.lblDeviceMinReadingHeader.TabIndex = 512
        Me.lblDeviceMinReadingHeader.Text = "Min Reading : "
        '
        'lblDeviceLogRateHeader
        '
        Me.lblDeviceLogRateHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblDeviceLogRateHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblDeviceLogRateHeader.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceLogRateHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceLogRateHeader.Location = New System.Drawing.Point(21, 243)
        Me.lblDeviceLogRateHeader.Name = "lblDeviceLogRateHeader"
        Me.lblDeviceLogRateHeader.Size = New System.Drawing.Size(302, 23)
        Me.lblDeviceLogRateHeader.TabIndex = 511
        Me.lblDeviceLogRateHeader.Text = "Log Rate :"
        '
        'lblDeviceContactHeader
        '
        Me.lblDeviceContactHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblDeviceContactHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblDeviceContactHeader.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceContactHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceContactHeader.Location = New System.Drawing.Point(20, 123)
        Me.lblDeviceContactHeader.Name = "lblDeviceContactHeader"
        Me.lblDeviceContactHeader.Size = New System.Drawing.Size(299, 23)
        Me.lblDeviceContactHeader.TabIndex = 509
        Me.lblDeviceContactHeader.Text = "Contact :"
        '
        'lblDeviceTagHeader
        '
        Me.lblDeviceTagHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblDeviceTagHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblDeviceTagHeader.ForeColor = System.Drawing.Color.Black
        Me.lblDeviceTagHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeviceTagHeader.Location = New System.Drawing.Point(20, 178)
        Me.lblDeviceTagHeader.Name = "lblDeviceTagHeader"
        Me.lblDeviceTagHeader.Size = New System.Drawing.Size(302, 23)
        Me.lblDeviceTagHeader.TabIndex = 510
        Me.lblDeviceTagHeader.Text = "Tag :"
        '
        'information
        '
        Me.information.BackColor = System.Drawing.Color.White
        Me.information.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.information.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Bold)
        Me.information.ForeColor = System.Drawing.Color.Black
        Me.information.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.information.Location = New System.Drawing.Point(17, 18)
        Me.information.Name = "information"
        Me.information.Size = New System.Drawing.Size(615, 36)
        Me.information.TabIndex = 508
        Me.information.Text = "Information"
        Me.information.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelWriteReply
        '
        Me.labelWriteReply.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelWriteReply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelWriteReply.Location = New System.Drawing.Point(381, 203)
        Me.labelWriteReply.Name = "labelWriteReply"
        Me.labelWriteReply.Size = New System.Drawing.Size(145, 22)
        Me.labelWriteReply.TabIndex = 507
        '
        'DM645TM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(875, 507)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelMaxMin)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.statusStripConnectionStatus)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DM645TM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DM645TM"
        Me.statusStripConnectionStatus.ResumeLayout(False)
        Me.statusStripConnectionStatus.PerformLayout()
        Me.PanelCal.ResumeLayout(False)
        Me.PanelCal.PerformLayout()
        Me.PanelMaxMin.ResumeLayout(False)
        Me.PanelMaxMin.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents statusStripConnectionStatus As System.Windows.Forms.StatusStrip
    Private WithEvents toolStripStatusConnectionLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusDeviceLinked As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLinked As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusSoftwareVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Button1Cal249R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal100R As System.Windows.Forms.Button
    Friend WithEvents ButtonCal0mV As System.Windows.Forms.Button
    Friend WithEvents ButtonCal200mV As System.Windows.Forms.Button
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents PanelMaxMin As System.Windows.Forms.Panel
    Friend WithEvents ButtonClrMaxMin As System.Windows.Forms.Button
    Friend WithEvents ButtonMax As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDeviceLongitude As System.Windows.Forms.Label
    Friend WithEvents lblDeviceLatitude As System.Windows.Forms.Label
    Friend WithEvents butLookUpLocation As System.Windows.Forms.Button
    Friend WithEvents lblDeviceLocationHeader As System.Windows.Forms.Label
    Friend WithEvents lblDeviceIdentity As System.Windows.Forms.Label
    Friend WithEvents lblDeviceIdentityHeader As System.Windows.Forms.Label
    Friend WithEvents lblDeviceLogCountHeader As System.Windows.Forms.Label
    Friend WithEvents lblDeviceLogCount As System.Windows.Forms.Label
    Friend WithEvents lblDeviceLogType As System.Windows.Forms.Label
    Friend WithEvents lblDeviceLogTypeHeader As System.Windows.Forms.Label
    Friend WithEvents lblDeviceDelayStartHeader As System.Windows.Forms.Label
    Friend WithEvents lblDeviceDelayStart As System.Windows.Forms.Label
    Friend WithEvents lblDeviceDateTime As System.Windows.Forms.Label
    Friend WithEvents lblDeviceMaxReading As System.Windows.Forms.Label
    Friend WithEvents lblDeviceMinReading As System.Windows.Forms.Label
    Friend WithEvents lblDeviceLogRate As System.Windows.Forms.Label
    Friend WithEvents lblDeviceContact As System.Windows.Forms.Label
    Friend WithEvents lblDeviceTag As System.Windows.Forms.Label
    Friend WithEvents lblDeviceDateTimeHeader As System.Windows.Forms.Label
    Friend WithEvents lblDeviceMaxReadingHeader As System.Windows.Forms.Label
    Friend WithEvents lblDeviceMinReadingHeader As System.Windows.Forms.Label
    Friend WithEvents lblDeviceLogRateHeader As System.Windows.Forms.Label
    Friend WithEvents lblDeviceContactHeader As System.Windows.Forms.Label
    Friend WithEvents lblDeviceTagHeader As System.Windows.Forms.Label
    Friend WithEvents information As System.Windows.Forms.Label
    Friend WithEvents labelWriteReply As System.Windows.Forms.TextBox
End Class
