<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VALNOTRA1603I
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA1603I))
        Me.DataSet1 = New System.Data.DataSet()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblUnits1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSignalRangeHigh = New System.Windows.Forms.TextBox()
        Me.txtSignalRangeLow = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mAOUT = New System.Windows.Forms.Label()
        Me.ProcessData = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ElectricalSiganl = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonFileLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1WorkingLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Warning = New System.Windows.Forms.ToolStripLabel()
        Me.help = New System.Windows.Forms.ToolStripButton()
        Me.Calibration = New System.Windows.Forms.ToolStripButton()
        Me.Timerscan = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ErrorSignal = New System.Windows.Forms.ComboBox()
        Me.lblUnits2 = New System.Windows.Forms.Label()
        Me.HighRange = New System.Windows.Forms.NumericUpDown()
        Me.LowRange = New System.Windows.Forms.NumericUpDown()
        Me.lblHighBandA = New System.Windows.Forms.Label()
        Me.lblSetpointB = New System.Windows.Forms.Label()
        Me.lblSetpointA = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelCal = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtCal20mA = New System.Windows.Forms.TextBox()
        Me.ButtonCal20mA = New System.Windows.Forms.Button()
        Me.txtCal0mA = New System.Windows.Forms.TextBox()
        Me.ButtonCal0mA = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ButtonFactoryReset = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Correction = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmd20mACorrect = New System.Windows.Forms.Button()
        Me.cmd4mACorrect = New System.Windows.Forms.Button()
        Me.txtCalSample = New System.Windows.Forms.TextBox()
        Me.ButtonPreset_20mA = New System.Windows.Forms.Button()
        Me.ButtonPreset_4mA = New System.Windows.Forms.Button()
        Me.TxtCalOut20mA = New System.Windows.Forms.TextBox()
        Me.TxtCalOut4mA = New System.Windows.Forms.TextBox()
        Me.ButtonCal_20mA = New System.Windows.Forms.Button()
        Me.ButtonCal_4mA = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cmdReadCal = New System.Windows.Forms.Button()
        Me.ExitCal = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.HighRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LowRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.Correction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblUnits1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtSignalRangeHigh)
        Me.Panel1.Controls.Add(Me.txtSignalRangeLow)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(10, 35)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(390, 246)
        Me.Panel1.TabIndex = 182
        '
        'lblUnits1
        '
        Me.lblUnits1.AutoSize = True
        Me.lblUnits1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblUnits1.Location = New System.Drawing.Point(324, 111)
        Me.lblUnits1.Name = "lblUnits1"
        Me.lblUnits1.Size = New System.Drawing.Size(30, 16)
        Me.lblUnits1.TabIndex = 226
        Me.lblUnits1.Text = "mA"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(54, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 16)
        Me.Label8.TabIndex = 225
        Me.Label8.Text = "Working Input Range"
        '
        'txtSignalRangeHigh
        '
        Me.txtSignalRangeHigh.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeHigh.Location = New System.Drawing.Point(216, 108)
        Me.txtSignalRangeHigh.Name = "txtSignalRangeHigh"
        Me.txtSignalRangeHigh.ReadOnly = True
        Me.txtSignalRangeHigh.Size = New System.Drawing.Size(93, 22)
        Me.txtSignalRangeHigh.TabIndex = 220
        Me.txtSignalRangeHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSignalRangeLow
        '
        Me.txtSignalRangeLow.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSignalRangeLow.Location = New System.Drawing.Point(94, 108)
        Me.txtSignalRangeLow.Name = "txtSignalRangeLow"
        Me.txtSignalRangeLow.ReadOnly = True
        Me.txtSignalRangeLow.Size = New System.Drawing.Size(89, 22)
        Me.txtSignalRangeLow.TabIndex = 219
        Me.txtSignalRangeLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(189, 112)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 16)
        Me.Label16.TabIndex = 197
        Me.Label16.Text = "to"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(182, 17)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "INPUT CURRENT (mA)"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.mAOUT)
        Me.Panel3.Controls.Add(Me.ProcessData)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.ElectricalSiganl)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(747, 35)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(136, 245)
        Me.Panel3.TabIndex = 185
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 164)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 16)
        Me.Label4.TabIndex = 151
        Me.Label4.Text = "mA Output"
        '
        'mAOUT
        '
        Me.mAOUT.BackColor = System.Drawing.Color.Black
        Me.mAOUT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mAOUT.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mAOUT.ForeColor = System.Drawing.Color.SpringGreen
        Me.mAOUT.Location = New System.Drawing.Point(8, 180)
        Me.mAOUT.Name = "mAOUT"
        Me.mAOUT.Size = New System.Drawing.Size(120, 30)
        Me.mAOUT.TabIndex = 150
        Me.mAOUT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProcessData
        '
        Me.ProcessData.BackColor = System.Drawing.Color.Black
        Me.ProcessData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProcessData.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessData.ForeColor = System.Drawing.Color.SpringGreen
        Me.ProcessData.Location = New System.Drawing.Point(8, 120)
        Me.ProcessData.Name = "ProcessData"
        Me.ProcessData.Size = New System.Drawing.Size(120, 30)
        Me.ProcessData.TabIndex = 149
        Me.ProcessData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 102)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Process"
        '
        'ElectricalSiganl
        '
        Me.ElectricalSiganl.BackColor = System.Drawing.Color.Black
        Me.ElectricalSiganl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ElectricalSiganl.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElectricalSiganl.ForeColor = System.Drawing.Color.SpringGreen
        Me.ElectricalSiganl.Location = New System.Drawing.Point(8, 60)
        Me.ElectricalSiganl.Name = "ElectricalSiganl"
        Me.ElectricalSiganl.Size = New System.Drawing.Size(120, 30)
        Me.ElectricalSiganl.TabIndex = 146
        Me.ElectricalSiganl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 41)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "I/P  Signal"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 15)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "DATA"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator4, Me.ToolStripButtonWrite, Me.ToolStripSeparator2, Me.ToolStripButtonRead, Me.ToolStripSeparator1, Me.ToolStripButtonFileSave, Me.ToolStripSeparator3, Me.ToolStripButtonFileLoad, Me.ToolStripSeparator5, Me.READPROCESS, Me.ToolStripSeparator6, Me.ToolStripButton1WorkingSave, Me.ToolStripSeparator7, Me.ToolStripButton1WorkingLoad, Me.ToolStripSeparator8, Me.Warning, Me.help, Me.Calibration})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(891, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.power26
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonWrite
        '
        Me.ToolStripButtonWrite.Enabled = False
        Me.ToolStripButtonWrite.Image = My.Resources.Resources.download61
        Me.ToolStripButtonWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonWrite.ToolTipText = "Send Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Send configuration to device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonRead
        '
        Me.ToolStripButtonRead.Enabled = False
        Me.ToolStripButtonRead.Image = My.Resources.Resources.upload36
        Me.ToolStripButtonRead.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonRead.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configuration from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonFileSave
        '
        Me.ToolStripButtonFileSave.Image = My.Resources.Resources.floppy1
        Me.ToolStripButtonFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileSave.Name = "ToolStripButtonFileSave"
        Me.ToolStripButtonFileSave.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileSave.ToolTipText = "Save configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the current configuration to a file."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonFileLoad
        '
        Me.ToolStripButtonFileLoad.Image = My.Resources.Resources.load_md
        Me.ToolStripButtonFileLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFileLoad.Name = "ToolStripButtonFileLoad"
        Me.ToolStripButtonFileLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonFileLoad.ToolTipText = "Load Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load a configuration file into the editor."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'READPROCESS
        '
        Me.READPROCESS.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.READPROCESS.Enabled = False
        Me.READPROCESS.Image = My.Resources.Resources.teacherreading
        Me.READPROCESS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Size = New System.Drawing.Size(23, 22)
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data from device."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1WorkingSave
        '
        Me.ToolStripButton1WorkingSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingSave.Name = "ToolStripButton1WorkingSave"
        Me.ToolStripButton1WorkingSave.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripButton1WorkingSave.Text = "M+"
        Me.ToolStripButton1WorkingSave.ToolTipText = "Save Configuration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temporarily save the configuration."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1WorkingLoad
        '
        Me.ToolStripButton1WorkingLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1WorkingLoad.Name = "ToolStripButton1WorkingLoad"
        Me.ToolStripButton1WorkingLoad.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1WorkingLoad.Text = "M"
        Me.ToolStripButton1WorkingLoad.ToolTipText = "Load Configuration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Load temporarily saved configuration."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'Warning
        '
        Me.Warning.ActiveLinkColor = System.Drawing.SystemColors.ActiveBorder
        Me.Warning.BackColor = System.Drawing.Color.Red
        Me.Warning.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Warning.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Warning.ForeColor = System.Drawing.Color.Red
        Me.Warning.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(0, 22)
        Me.Warning.ToolTipText = "Help" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Opens a PDF document which contains the instructions."
        Me.Warning.Visible = False
        '
        'help
        '
        Me.help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.help.ForeColor = System.Drawing.Color.Black
        Me.help.Image = My.Resources.Resources.question3
        Me.help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.help.Name = "help"
        Me.help.Size = New System.Drawing.Size(23, 22)
        Me.help.Text = "? HELP"
        Me.help.ToolTipText = "Click this button to load help information document. The document is a pdf file."
        '
        'Calibration
        '
        Me.Calibration.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Calibration.Image = CType(resources.GetObject("Calibration.Image"), System.Drawing.Image)
        Me.Calibration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Calibration.Name = "Calibration"
        Me.Calibration.Size = New System.Drawing.Size(48, 22)
        Me.Calibration.Text = "CAL"
        '
        'Timerscan
        '
        Me.Timerscan.Interval = 5000
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.ErrorSignal)
        Me.Panel2.Controls.Add(Me.lblUnits2)
        Me.Panel2.Controls.Add(Me.HighRange)
        Me.Panel2.Controls.Add(Me.LowRange)
        Me.Panel2.Controls.Add(Me.lblHighBandA)
        Me.Panel2.Controls.Add(Me.lblSetpointB)
        Me.Panel2.Controls.Add(Me.lblSetpointA)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(406, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(335, 245)
        Me.Panel2.TabIndex = 192
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label3.Location = New System.Drawing.Point(160, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 16)
        Me.Label3.TabIndex = 258
        Me.Label3.Text = "mA"
        '
        'ErrorSignal
        '
        Me.ErrorSignal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ErrorSignal.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorSignal.FormattingEnabled = True
        Me.ErrorSignal.Items.AddRange(New Object() {"DOWN SCALE", "UP SCALE"})
        Me.ErrorSignal.Location = New System.Drawing.Point(148, 190)
        Me.ErrorSignal.Name = "ErrorSignal"
        Me.ErrorSignal.Size = New System.Drawing.Size(139, 24)
        Me.ErrorSignal.TabIndex = 256
        '
        'lblUnits2
        '
        Me.lblUnits2.AutoSize = True
        Me.lblUnits2.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblUnits2.Location = New System.Drawing.Point(160, 64)
        Me.lblUnits2.Name = "lblUnits2"
        Me.lblUnits2.Size = New System.Drawing.Size(30, 16)
        Me.lblUnits2.TabIndex = 255
        Me.lblUnits2.Text = "mA"
        '
        'HighRange
        '
        Me.HighRange.DecimalPlaces = 2
        Me.HighRange.Location = New System.Drawing.Point(29, 105)
        Me.HighRange.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.HighRange.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.HighRange.Name = "HighRange"
        Me.HighRange.Size = New System.Drawing.Size(125, 23)
        Me.HighRange.TabIndex = 251
        Me.HighRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HighRange.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'LowRange
        '
        Me.LowRange.DecimalPlaces = 2
        Me.LowRange.Location = New System.Drawing.Point(29, 62)
        Me.LowRange.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.LowRange.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.LowRange.Name = "LowRange"
        Me.LowRange.Size = New System.Drawing.Size(125, 23)
        Me.LowRange.TabIndex = 245
        Me.LowRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHighBandA
        '
        Me.lblHighBandA.Location = New System.Drawing.Point(212, 107)
        Me.lblHighBandA.Name = "lblHighBandA"
        Me.lblHighBandA.Size = New System.Drawing.Size(100, 20)
        Me.lblHighBandA.TabIndex = 241
        Me.lblHighBandA.Text = "= 20mA Out"
        '
        'lblSetpointB
        '
        Me.lblSetpointB.Location = New System.Drawing.Point(26, 190)
        Me.lblSetpointB.Name = "lblSetpointB"
        Me.lblSetpointB.Size = New System.Drawing.Size(116, 20)
        Me.lblSetpointB.TabIndex = 237
        Me.lblSetpointB.Text = "Burnout"
        '
        'lblSetpointA
        '
        Me.lblSetpointA.Location = New System.Drawing.Point(212, 64)
        Me.lblSetpointA.Name = "lblSetpointA"
        Me.lblSetpointA.Size = New System.Drawing.Size(94, 20)
        Me.lblSetpointA.TabIndex = 230
        Me.lblSetpointA.Text = "= 4mA Out"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(246, 20)
        Me.Label5.TabIndex = 223
        Me.Label5.Text = "OUTPUT (TWO WIRE (4 to 20) mA)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PanelCal
        '
        Me.PanelCal.Controls.Add(Me.Panel7)
        Me.PanelCal.Controls.Add(Me.ButtonFactoryReset)
        Me.PanelCal.Controls.Add(Me.Panel9)
        Me.PanelCal.Controls.Add(Me.cmdReadCal)
        Me.PanelCal.Controls.Add(Me.ExitCal)
        Me.PanelCal.Location = New System.Drawing.Point(0, 288)
        Me.PanelCal.Name = "PanelCal"
        Me.PanelCal.Size = New System.Drawing.Size(891, 164)
        Me.PanelCal.TabIndex = 193
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.txtCal20mA)
        Me.Panel7.Controls.Add(Me.ButtonCal20mA)
        Me.Panel7.Controls.Add(Me.txtCal0mA)
        Me.Panel7.Controls.Add(Me.ButtonCal0mA)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(10, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(251, 92)
        Me.Panel7.TabIndex = 245
        '
        'txtCal20mA
        '
        Me.txtCal20mA.BackColor = System.Drawing.Color.White
        Me.txtCal20mA.Location = New System.Drawing.Point(165, 35)
        Me.txtCal20mA.Name = "txtCal20mA"
        Me.txtCal20mA.ReadOnly = True
        Me.txtCal20mA.Size = New System.Drawing.Size(71, 20)
        Me.txtCal20mA.TabIndex = 128
        Me.txtCal20mA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal20mA
        '
        Me.ButtonCal20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal20mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal20mA.Location = New System.Drawing.Point(14, 35)
        Me.ButtonCal20mA.Name = "ButtonCal20mA"
        Me.ButtonCal20mA.Size = New System.Drawing.Size(145, 22)
        Me.ButtonCal20mA.TabIndex = 127
        Me.ButtonCal20mA.Text = "Self Cal 20 mA"
        Me.ButtonCal20mA.UseVisualStyleBackColor = False
        '
        'txtCal0mA
        '
        Me.txtCal0mA.BackColor = System.Drawing.Color.White
        Me.txtCal0mA.Location = New System.Drawing.Point(165, 7)
        Me.txtCal0mA.Name = "txtCal0mA"
        Me.txtCal0mA.ReadOnly = True
        Me.txtCal0mA.Size = New System.Drawing.Size(71, 20)
        Me.txtCal0mA.TabIndex = 126
        Me.txtCal0mA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal0mA
        '
        Me.ButtonCal0mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal0mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal0mA.Location = New System.Drawing.Point(14, 7)
        Me.ButtonCal0mA.Name = "ButtonCal0mA"
        Me.ButtonCal0mA.Size = New System.Drawing.Size(145, 22)
        Me.ButtonCal0mA.TabIndex = 125
        Me.ButtonCal0mA.Text = "Self Cal 0 mA"
        Me.ButtonCal0mA.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(11, 71)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(161, 16)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = " INPUT CALIBRATION"
        '
        'ButtonFactoryReset
        '
        Me.ButtonFactoryReset.BackColor = System.Drawing.Color.Cyan
        Me.ButtonFactoryReset.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryReset.Location = New System.Drawing.Point(639, 114)
        Me.ButtonFactoryReset.Name = "ButtonFactoryReset"
        Me.ButtonFactoryReset.Size = New System.Drawing.Size(108, 41)
        Me.ButtonFactoryReset.TabIndex = 244
        Me.ButtonFactoryReset.Text = "FACTORY RESET"
        Me.ButtonFactoryReset.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Correction)
        Me.Panel9.Controls.Add(Me.Label6)
        Me.Panel9.Controls.Add(Me.Label1)
        Me.Panel9.Controls.Add(Me.cmd20mACorrect)
        Me.Panel9.Controls.Add(Me.cmd4mACorrect)
        Me.Panel9.Controls.Add(Me.txtCalSample)
        Me.Panel9.Controls.Add(Me.ButtonPreset_20mA)
        Me.Panel9.Controls.Add(Me.ButtonPreset_4mA)
        Me.Panel9.Controls.Add(Me.TxtCalOut20mA)
        Me.Panel9.Controls.Add(Me.TxtCalOut4mA)
        Me.Panel9.Controls.Add(Me.ButtonCal_20mA)
        Me.Panel9.Controls.Add(Me.ButtonCal_4mA)
        Me.Panel9.Controls.Add(Me.Label40)
        Me.Panel9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(267, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(616, 92)
        Me.Panel9.TabIndex = 243
        '
        'Correction
        '
        Me.Correction.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Correction.Location = New System.Drawing.Point(397, 23)
        Me.Correction.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.Correction.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.Correction.Name = "Correction"
        Me.Correction.Size = New System.Drawing.Size(82, 30)
        Me.Correction.TabIndex = 240
        Me.Correction.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(394, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 16)
        Me.Label6.TabIndex = 239
        Me.Label6.Text = "Correction uA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(299, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 16)
        Me.Label1.TabIndex = 238
        Me.Label1.Text = "CAL"
        '
        'cmd20mACorrect
        '
        Me.cmd20mACorrect.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd20mACorrect.Location = New System.Drawing.Point(497, 44)
        Me.cmd20mACorrect.Name = "cmd20mACorrect"
        Me.cmd20mACorrect.Size = New System.Drawing.Size(108, 26)
        Me.cmd20mACorrect.TabIndex = 237
        Me.cmd20mACorrect.Text = "Correct 20mA"
        Me.cmd20mACorrect.UseVisualStyleBackColor = False
        '
        'cmd4mACorrect
        '
        Me.cmd4mACorrect.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd4mACorrect.Location = New System.Drawing.Point(497, 5)
        Me.cmd4mACorrect.Name = "cmd4mACorrect"
        Me.cmd4mACorrect.Size = New System.Drawing.Size(108, 26)
        Me.cmd4mACorrect.TabIndex = 236
        Me.cmd4mACorrect.Text = "Correct 4mA"
        Me.cmd4mACorrect.UseVisualStyleBackColor = False
        '
        'txtCalSample
        '
        Me.txtCalSample.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSample.ForeColor = System.Drawing.Color.Blue
        Me.txtCalSample.Location = New System.Drawing.Point(105, 23)
        Me.txtCalSample.Name = "txtCalSample"
        Me.txtCalSample.Size = New System.Drawing.Size(95, 32)
        Me.txtCalSample.TabIndex = 233
        Me.txtCalSample.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPreset_20mA
        '
        Me.ButtonPreset_20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset_20mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset_20mA.Location = New System.Drawing.Point(3, 42)
        Me.ButtonPreset_20mA.Name = "ButtonPreset_20mA"
        Me.ButtonPreset_20mA.Size = New System.Drawing.Size(83, 26)
        Me.ButtonPreset_20mA.TabIndex = 235
        Me.ButtonPreset_20mA.Text = "SET 20 mA"
        Me.ButtonPreset_20mA.UseVisualStyleBackColor = False
        '
        'ButtonPreset_4mA
        '
        Me.ButtonPreset_4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset_4mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset_4mA.Location = New System.Drawing.Point(3, 5)
        Me.ButtonPreset_4mA.Name = "ButtonPreset_4mA"
        Me.ButtonPreset_4mA.Size = New System.Drawing.Size(83, 26)
        Me.ButtonPreset_4mA.TabIndex = 234
        Me.ButtonPreset_4mA.Text = "SET 4 mA"
        Me.ButtonPreset_4mA.UseVisualStyleBackColor = False
        '
        'TxtCalOut20mA
        '
        Me.TxtCalOut20mA.BackColor = System.Drawing.Color.White
        Me.TxtCalOut20mA.Location = New System.Drawing.Point(302, 44)
        Me.TxtCalOut20mA.Name = "TxtCalOut20mA"
        Me.TxtCalOut20mA.ReadOnly = True
        Me.TxtCalOut20mA.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalOut20mA.TabIndex = 232
        Me.TxtCalOut20mA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCalOut4mA
        '
        Me.TxtCalOut4mA.BackColor = System.Drawing.Color.White
        Me.TxtCalOut4mA.Location = New System.Drawing.Point(302, 5)
        Me.TxtCalOut4mA.Name = "TxtCalOut4mA"
        Me.TxtCalOut4mA.ReadOnly = True
        Me.TxtCalOut4mA.Size = New System.Drawing.Size(71, 20)
        Me.TxtCalOut4mA.TabIndex = 231
        Me.TxtCalOut4mA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal_20mA
        '
        Me.ButtonCal_20mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal_20mA.Location = New System.Drawing.Point(206, 42)
        Me.ButtonCal_20mA.Name = "ButtonCal_20mA"
        Me.ButtonCal_20mA.Size = New System.Drawing.Size(83, 26)
        Me.ButtonCal_20mA.TabIndex = 230
        Me.ButtonCal_20mA.Text = "20 mA CAL"
        Me.ButtonCal_20mA.UseVisualStyleBackColor = False
        '
        'ButtonCal_4mA
        '
        Me.ButtonCal_4mA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal_4mA.Location = New System.Drawing.Point(206, 3)
        Me.ButtonCal_4mA.Name = "ButtonCal_4mA"
        Me.ButtonCal_4mA.Size = New System.Drawing.Size(83, 26)
        Me.ButtonCal_4mA.TabIndex = 229
        Me.ButtonCal_4mA.Text = "4 mA CAL"
        Me.ButtonCal_4mA.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(3, 71)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(178, 16)
        Me.Label40.TabIndex = 152
        Me.Label40.Text = " OUTPUT CALIBRATION"
        '
        'cmdReadCal
        '
        Me.cmdReadCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmdReadCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadCal.Location = New System.Drawing.Point(511, 114)
        Me.cmdReadCal.Name = "cmdReadCal"
        Me.cmdReadCal.Size = New System.Drawing.Size(108, 41)
        Me.cmdReadCal.TabIndex = 242
        Me.cmdReadCal.Text = "READ CALIBRATION"
        Me.cmdReadCal.UseVisualStyleBackColor = False
        '
        'ExitCal
        '
        Me.ExitCal.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ExitCal.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitCal.Location = New System.Drawing.Point(769, 114)
        Me.ExitCal.Name = "ExitCal"
        Me.ExitCal.Size = New System.Drawing.Size(107, 41)
        Me.ExitCal.TabIndex = 237
        Me.ExitCal.Text = "EXIT CALIBRATION"
        Me.ExitCal.UseVisualStyleBackColor = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 300
        '
        'Timer3
        '
        Me.Timer3.Interval = 300
        '
        'Timer4
        '
        Me.Timer4.Interval = 300
        '
        'Timer5
        '
        Me.Timer5.Interval = 300
        '
        'VALNOTRA1603I
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(891, 458)
        Me.Controls.Add(Me.PanelCal)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA1603I"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1603I"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.HighRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LowRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.Correction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ElectricalSiganl As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProcessData As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblSetpointA As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSignalRangeHigh As System.Windows.Forms.TextBox
    Friend WithEvents txtSignalRangeLow As System.Windows.Forms.TextBox
    Friend WithEvents lblSetpointB As System.Windows.Forms.Label
    Friend WithEvents lblHighBandA As System.Windows.Forms.Label
    Friend WithEvents LowRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighRange As System.Windows.Forms.NumericUpDown
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents help As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblUnits1 As System.Windows.Forms.Label
    Friend WithEvents lblUnits2 As System.Windows.Forms.Label
    Friend WithEvents ErrorSignal As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mAOUT As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Public WithEvents txtCal20mA As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal20mA As System.Windows.Forms.Button
    Public WithEvents txtCal0mA As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal0mA As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Correction As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmd20mACorrect As System.Windows.Forms.Button
    Friend WithEvents cmd4mACorrect As System.Windows.Forms.Button
    Friend WithEvents txtCalSample As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset_20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset_4mA As System.Windows.Forms.Button
    Friend WithEvents TxtCalOut20mA As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalOut4mA As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal_20mA As System.Windows.Forms.Button
    Friend WithEvents ButtonCal_4mA As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
End Class
