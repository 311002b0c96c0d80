<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VALNOTRA203W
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VALNOTRA203W))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.adc_count = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mAOUT = New System.Windows.Forms.Label()
        Me.ProcessData = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton()
        Me.HomePage = New System.Windows.Forms.ToolStripButton()
        Me.READ_CAL = New System.Windows.Forms.ToolStripButton()
        Me.Panelcal = New System.Windows.Forms.Panel()
        Me.ButtonreadCal = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButtonFactoryDefault = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ButtonPreset_12mA = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ButtonCal_100_percent = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtCal200_0mV = New System.Windows.Forms.TextBox()
        Me.txtCal0_0mV = New System.Windows.Forms.TextBox()
        Me.ButtonCal_0_percent = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtCalSample = New System.Windows.Forms.TextBox()
        Me.ButtonPreset19_5mA_1 = New System.Windows.Forms.Button()
        Me.ButtonPreset4_5mA_1 = New System.Windows.Forms.Button()
        Me.TxtCalData_19_5mA_1 = New System.Windows.Forms.TextBox()
        Me.TxtCalData_4_0mA_1 = New System.Windows.Forms.TextBox()
        Me.ButtonCal19_5mA_1 = New System.Windows.Forms.Button()
        Me.ButtonCal4mA_1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panelcal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.adc_count)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.mAOUT)
        Me.Panel3.Controls.Add(Me.ProcessData)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Location = New System.Drawing.Point(713, 40)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(135, 151)
        Me.Panel3.TabIndex = 185
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 16)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "Adc Count"
        '
        'adc_count
        '
        Me.adc_count.BackColor = System.Drawing.Color.Black
        Me.adc_count.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.adc_count.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.adc_count.ForeColor = System.Drawing.Color.SpringGreen
        Me.adc_count.Location = New System.Drawing.Point(12, 39)
        Me.adc_count.Name = "adc_count"
        Me.adc_count.Size = New System.Drawing.Size(110, 25)
        Me.adc_count.TabIndex = 152
        Me.adc_count.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 16)
        Me.Label4.TabIndex = 151
        Me.Label4.Text = "mA Output"
        '
        'mAOUT
        '
        Me.mAOUT.BackColor = System.Drawing.Color.Black
        Me.mAOUT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mAOUT.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mAOUT.ForeColor = System.Drawing.Color.SpringGreen
        Me.mAOUT.Location = New System.Drawing.Point(12, 121)
        Me.mAOUT.Name = "mAOUT"
        Me.mAOUT.Size = New System.Drawing.Size(110, 25)
        Me.mAOUT.TabIndex = 150
        Me.mAOUT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProcessData
        '
        Me.ProcessData.BackColor = System.Drawing.Color.Black
        Me.ProcessData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProcessData.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProcessData.ForeColor = System.Drawing.Color.SpringGreen
        Me.ProcessData.Location = New System.Drawing.Point(12, 80)
        Me.ProcessData.Name = "ProcessData"
        Me.ProcessData.Size = New System.Drawing.Size(110, 25)
        Me.ProcessData.TabIndex = 149
        Me.ProcessData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 16)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "Process"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(9, 1)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 15)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Data"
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
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.READPROCESS, Me.HomePage, Me.READ_CAL})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(860, 25)
        Me.ToolStrip1.TabIndex = 190
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'READPROCESS
        '
        Me.READPROCESS.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.READPROCESS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.READPROCESS.Enabled = False
        Me.READPROCESS.Image = Global.SysaRex.My.Resources.Resources.teacherreading
        Me.READPROCESS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Size = New System.Drawing.Size(23, 22)
        Me.READPROCESS.Text = "Read data"
        Me.READPROCESS.ToolTipText = "Read data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read process data" & _
            " from device."
        '
        'HomePage
        '
        Me.HomePage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HomePage.Image = Global.SysaRex.My.Resources.Resources.power26
        Me.HomePage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HomePage.Name = "HomePage"
        Me.HomePage.Size = New System.Drawing.Size(23, 22)
        Me.HomePage.Text = "ToolStripButton1"
        Me.HomePage.ToolTipText = "Home Button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Return to welcome screen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'READ_CAL
        '
        Me.READ_CAL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.READ_CAL.Image = Global.SysaRex.My.Resources.Resources.upload36
        Me.READ_CAL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.READ_CAL.Name = "READ_CAL"
        Me.READ_CAL.Size = New System.Drawing.Size(23, 22)
        Me.READ_CAL.Text = "READ CALIBRATION"
        Me.READ_CAL.ToolTipText = "Retrieve configuration." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Retrieve configurati" & _
            "on from device." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panelcal
        '
        Me.Panelcal.BackColor = System.Drawing.Color.White
        Me.Panelcal.Controls.Add(Me.ButtonreadCal)
        Me.Panelcal.Controls.Add(Me.Label3)
        Me.Panelcal.Controls.Add(Me.ButtonFactoryDefault)
        Me.Panelcal.Controls.Add(Me.Panel2)
        Me.Panelcal.Controls.Add(Me.ButtonPreset_12mA)
        Me.Panelcal.Controls.Add(Me.Panel7)
        Me.Panelcal.Controls.Add(Me.Panel9)
        Me.Panelcal.Location = New System.Drawing.Point(14, 37)
        Me.Panelcal.Name = "Panelcal"
        Me.Panelcal.Size = New System.Drawing.Size(690, 279)
        Me.Panelcal.TabIndex = 194
        '
        'ButtonreadCal
        '
        Me.ButtonreadCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonreadCal.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonreadCal.Location = New System.Drawing.Point(401, 220)
        Me.ButtonreadCal.Name = "ButtonreadCal"
        Me.ButtonreadCal.Size = New System.Drawing.Size(90, 50)
        Me.ButtonreadCal.TabIndex = 248
        Me.ButtonreadCal.Text = "Read Cal"
        Me.ButtonreadCal.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(242, 235)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 35)
        Me.Label3.TabIndex = 247
        Me.Label3.Text = "Click factory reset to clear any preset current."
        '
        'ButtonFactoryDefault
        '
        Me.ButtonFactoryDefault.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ButtonFactoryDefault.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonFactoryDefault.Location = New System.Drawing.Point(600, 220)
        Me.ButtonFactoryDefault.Name = "ButtonFactoryDefault"
        Me.ButtonFactoryDefault.Size = New System.Drawing.Size(90, 50)
        Me.ButtonFactoryDefault.TabIndex = 223
        Me.ButtonFactoryDefault.Text = "Factory Reset"
        Me.ButtonFactoryDefault.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(223, 268)
        Me.Panel2.TabIndex = 246
        '
        'ButtonPreset_12mA
        '
        Me.ButtonPreset_12mA.BackColor = System.Drawing.Color.Lavender
        Me.ButtonPreset_12mA.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset_12mA.Location = New System.Drawing.Point(504, 220)
        Me.ButtonPreset_12mA.Name = "ButtonPreset_12mA"
        Me.ButtonPreset_12mA.Size = New System.Drawing.Size(90, 50)
        Me.ButtonPreset_12mA.TabIndex = 222
        Me.ButtonPreset_12mA.Text = "Preset 12mA"
        Me.ButtonPreset_12mA.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.ButtonCal_100_percent)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.txtCal200_0mV)
        Me.Panel7.Controls.Add(Me.txtCal0_0mV)
        Me.Panel7.Controls.Add(Me.ButtonCal_0_percent)
        Me.Panel7.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel7.Location = New System.Drawing.Point(245, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(98, 199)
        Me.Panel7.TabIndex = 245
        '
        'ButtonCal_100_percent
        '
        Me.ButtonCal_100_percent.BackColor = System.Drawing.Color.LightCyan
        Me.ButtonCal_100_percent.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_100_percent.Location = New System.Drawing.Point(3, 23)
        Me.ButtonCal_100_percent.Name = "ButtonCal_100_percent"
        Me.ButtonCal_100_percent.Size = New System.Drawing.Size(90, 30)
        Me.ButtonCal_100_percent.TabIndex = 121
        Me.ButtonCal_100_percent.Text = "Self Cal  B"
        Me.ButtonCal_100_percent.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(0, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(96, 16)
        Me.Label32.TabIndex = 120
        Me.Label32.Text = "Slide Wire  Cal"
        '
        'txtCal200_0mV
        '
        Me.txtCal200_0mV.BackColor = System.Drawing.Color.Gainsboro
        Me.txtCal200_0mV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCal200_0mV.ForeColor = System.Drawing.Color.Black
        Me.txtCal200_0mV.Location = New System.Drawing.Point(15, 59)
        Me.txtCal200_0mV.Name = "txtCal200_0mV"
        Me.txtCal200_0mV.ReadOnly = True
        Me.txtCal200_0mV.Size = New System.Drawing.Size(60, 20)
        Me.txtCal200_0mV.TabIndex = 117
        Me.txtCal200_0mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCal0_0mV
        '
        Me.txtCal0_0mV.BackColor = System.Drawing.Color.Gainsboro
        Me.txtCal0_0mV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCal0_0mV.ForeColor = System.Drawing.Color.Black
        Me.txtCal0_0mV.Location = New System.Drawing.Point(15, 169)
        Me.txtCal0_0mV.Name = "txtCal0_0mV"
        Me.txtCal0_0mV.ReadOnly = True
        Me.txtCal0_0mV.Size = New System.Drawing.Size(60, 20)
        Me.txtCal0_0mV.TabIndex = 116
        Me.txtCal0_0mV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal_0_percent
        '
        Me.ButtonCal_0_percent.BackColor = System.Drawing.Color.Lavender
        Me.ButtonCal_0_percent.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCal_0_percent.Location = New System.Drawing.Point(3, 133)
        Me.ButtonCal_0_percent.Name = "ButtonCal_0_percent"
        Me.ButtonCal_0_percent.Size = New System.Drawing.Size(90, 30)
        Me.ButtonCal_0_percent.TabIndex = 110
        Me.ButtonCal_0_percent.Text = "Self Cal  A"
        Me.ButtonCal_0_percent.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Controls.Add(Me.Label40)
        Me.Panel9.Controls.Add(Me.txtCalSample)
        Me.Panel9.Controls.Add(Me.ButtonPreset19_5mA_1)
        Me.Panel9.Controls.Add(Me.ButtonPreset4_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_19_5mA_1)
        Me.Panel9.Controls.Add(Me.TxtCalData_4_0mA_1)
        Me.Panel9.Controls.Add(Me.ButtonCal19_5mA_1)
        Me.Panel9.Controls.Add(Me.ButtonCal4mA_1)
        Me.Panel9.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel9.Location = New System.Drawing.Point(357, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(330, 199)
        Me.Panel9.TabIndex = 243
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 32)
        Me.Label2.TabIndex = 222
        Me.Label2.Text = "Enter monitored current"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(3, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(97, 16)
        Me.Label40.TabIndex = 152
        Me.Label40.Text = "(4 to 20)mA Cal"
        '
        'txtCalSample
        '
        Me.txtCalSample.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalSample.Font = New System.Drawing.Font("MS Reference Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalSample.ForeColor = System.Drawing.Color.Blue
        Me.txtCalSample.Location = New System.Drawing.Point(120, 83)
        Me.txtCalSample.Name = "txtCalSample"
        Me.txtCalSample.Size = New System.Drawing.Size(106, 33)
        Me.txtCalSample.TabIndex = 151
        Me.txtCalSample.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPreset19_5mA_1
        '
        Me.ButtonPreset19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset19_5mA_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset19_5mA_1.Location = New System.Drawing.Point(3, 23)
        Me.ButtonPreset19_5mA_1.Name = "ButtonPreset19_5mA_1"
        Me.ButtonPreset19_5mA_1.Size = New System.Drawing.Size(90, 30)
        Me.ButtonPreset19_5mA_1.TabIndex = 221
        Me.ButtonPreset19_5mA_1.Text = "SET 20 mA"
        Me.ButtonPreset19_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonPreset4_5mA_1
        '
        Me.ButtonPreset4_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonPreset4_5mA_1.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreset4_5mA_1.Location = New System.Drawing.Point(3, 133)
        Me.ButtonPreset4_5mA_1.Name = "ButtonPreset4_5mA_1"
        Me.ButtonPreset4_5mA_1.Size = New System.Drawing.Size(90, 30)
        Me.ButtonPreset4_5mA_1.TabIndex = 220
        Me.ButtonPreset4_5mA_1.Text = "SET 4 mA"
        Me.ButtonPreset4_5mA_1.UseVisualStyleBackColor = False
        '
        'TxtCalData_19_5mA_1
        '
        Me.TxtCalData_19_5mA_1.BackColor = System.Drawing.Color.Gainsboro
        Me.TxtCalData_19_5mA_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_19_5mA_1.ForeColor = System.Drawing.Color.Black
        Me.TxtCalData_19_5mA_1.Location = New System.Drawing.Point(234, 59)
        Me.TxtCalData_19_5mA_1.Name = "TxtCalData_19_5mA_1"
        Me.TxtCalData_19_5mA_1.ReadOnly = True
        Me.TxtCalData_19_5mA_1.Size = New System.Drawing.Size(67, 20)
        Me.TxtCalData_19_5mA_1.TabIndex = 148
        Me.TxtCalData_19_5mA_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCalData_4_0mA_1
        '
        Me.TxtCalData_4_0mA_1.BackColor = System.Drawing.Color.Gainsboro
        Me.TxtCalData_4_0mA_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCalData_4_0mA_1.ForeColor = System.Drawing.Color.Black
        Me.TxtCalData_4_0mA_1.Location = New System.Drawing.Point(234, 165)
        Me.TxtCalData_4_0mA_1.Name = "TxtCalData_4_0mA_1"
        Me.TxtCalData_4_0mA_1.ReadOnly = True
        Me.TxtCalData_4_0mA_1.Size = New System.Drawing.Size(67, 20)
        Me.TxtCalData_4_0mA_1.TabIndex = 147
        Me.TxtCalData_4_0mA_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCal19_5mA_1
        '
        Me.ButtonCal19_5mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal19_5mA_1.Location = New System.Drawing.Point(221, 23)
        Me.ButtonCal19_5mA_1.Name = "ButtonCal19_5mA_1"
        Me.ButtonCal19_5mA_1.Size = New System.Drawing.Size(90, 30)
        Me.ButtonCal19_5mA_1.TabIndex = 144
        Me.ButtonCal19_5mA_1.Text = "20 mA CAL"
        Me.ButtonCal19_5mA_1.UseVisualStyleBackColor = False
        '
        'ButtonCal4mA_1
        '
        Me.ButtonCal4mA_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonCal4mA_1.Location = New System.Drawing.Point(221, 129)
        Me.ButtonCal4mA_1.Name = "ButtonCal4mA_1"
        Me.ButtonCal4mA_1.Size = New System.Drawing.Size(90, 30)
        Me.ButtonCal4mA_1.TabIndex = 143
        Me.ButtonCal4mA_1.Text = "4 mA CAL"
        Me.ButtonCal4mA_1.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(12, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(695, 282)
        Me.Panel1.TabIndex = 195
        '
        'VALNOTRA203W
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(860, 319)
        Me.Controls.Add(Me.Panelcal)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "VALNOTRA203W"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA206W - Smart Slide Wire Transmitter"
        Me.Panel3.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panelcal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProcessData As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mAOUT As System.Windows.Forms.Label
    Friend WithEvents HomePage As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panelcal As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents ButtonCal_100_percent As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCal200_0mV As System.Windows.Forms.TextBox
    Public WithEvents txtCal0_0mV As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal_0_percent As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCalSample As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreset19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset4_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_19_5mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_4_0mA_1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonCal19_5mA_1 As System.Windows.Forms.Button
    Friend WithEvents ButtonCal4mA_1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents adc_count As System.Windows.Forms.Label
    Friend WithEvents READ_CAL As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonFactoryDefault As System.Windows.Forms.Button
    Friend WithEvents ButtonPreset_12mA As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonreadCal As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
