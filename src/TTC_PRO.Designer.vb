<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TTC_PRO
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBLtITLE = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSignalRangeLow = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSignalRangeHigh = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTagNumber1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIn1ProcessUnits = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.filter = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Segments = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.UpDownOutLow = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.UpDownOutHigh = New System.Windows.Forms.NumericUpDown()
        Me.DataGridChannel1 = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblIn1Signal = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblCh1Proces = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblCh1PerOut = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblOut1Signal = New System.Windows.Forms.Label()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonWrite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRead = New System.Windows.Forms.ToolStripButton()
        Me.READPROCESS = New System.Windows.Forms.ToolStripButton()
        Me.Warning = New System.Windows.Forms.ToolStripLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Segments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOutLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownOutHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButtonWrite, Me.ToolStripButtonRead, Me.READPROCESS, Me.Warning})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Close"
        Me.ToolStripButtonWrite.Name = "ToolStripButtonWrite"
        Me.ToolStripButtonWrite.Text = "Write"
        Me.ToolStripButtonRead.Name = "ToolStripButtonRead"
        Me.ToolStripButtonRead.Text = "Read"
        Me.READPROCESS.Name = "READPROCESS"
        Me.READPROCESS.Text = "Read process"
        Me.Warning.Name = "Warning"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LBLtITLE)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtSignalRangeLow)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtSignalRangeHigh)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtTagNumber1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtIn1ProcessUnits)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.filter)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Segments)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.UpDownOutLow)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.UpDownOutHigh)
        Me.Panel1.Controls.Add(Me.DataGridChannel1)
        Me.Panel1.Location = New System.Drawing.Point(10, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(420, 520)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'LBLtITLE
        '
        Me.LBLtITLE.Location = New System.Drawing.Point(10, 10)
        Me.LBLtITLE.Name = "LBLtITLE"
        Me.LBLtITLE.Size = New System.Drawing.Size(200, 20)
        Me.LBLtITLE.Text = "mV"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Text = "Signal range"
        '
        'txtSignalRangeLow
        '
        Me.txtSignalRangeLow.Location = New System.Drawing.Point(120, 38)
        Me.txtSignalRangeLow.Name = "txtSignalRangeLow"
        Me.txtSignalRangeLow.Size = New System.Drawing.Size(80, 20)
        Me.txtSignalRangeLow.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(205, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 20)
        Me.Label2.Text = "to"
        '
        'txtSignalRangeHigh
        '
        Me.txtSignalRangeHigh.Location = New System.Drawing.Point(235, 38)
        Me.txtSignalRangeHigh.Name = "txtSignalRangeHigh"
        Me.txtSignalRangeHigh.Size = New System.Drawing.Size(80, 20)
        Me.txtSignalRangeHigh.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.Text = "Tag number"
        '
        'txtTagNumber1
        '
        Me.txtTagNumber1.Location = New System.Drawing.Point(120, 68)
        Me.txtTagNumber1.Name = "txtTagNumber1"
        Me.txtTagNumber1.Size = New System.Drawing.Size(200, 20)
        Me.txtTagNumber1.MaxLength = 20
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.Text = "Process units"
        '
        'txtIn1ProcessUnits
        '
        Me.txtIn1ProcessUnits.Location = New System.Drawing.Point(120, 98)
        Me.txtIn1ProcessUnits.Name = "txtIn1ProcessUnits"
        Me.txtIn1ProcessUnits.Size = New System.Drawing.Size(80, 20)
        Me.txtIn1ProcessUnits.MaxLength = 4
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.Text = "Filter (s)"
        '
        'filter
        '
        Me.filter.Location = New System.Drawing.Point(120, 128)
        Me.filter.Name = "filter"
        Me.filter.Size = New System.Drawing.Size(60, 20)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.Text = "Segments"
        '
        'Segments
        '
        Me.Segments.Location = New System.Drawing.Point(120, 158)
        Me.Segments.Name = "Segments"
        Me.Segments.Size = New System.Drawing.Size(60, 20)
        Me.Segments.Maximum = New Decimal(New Integer() {22, 0, 0, 0})
        Me.Segments.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Segments.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.Text = "4 mA ="
        '
        'UpDownOutLow
        '
        Me.UpDownOutLow.Location = New System.Drawing.Point(120, 188)
        Me.UpDownOutLow.Name = "UpDownOutLow"
        Me.UpDownOutLow.Size = New System.Drawing.Size(110, 20)
        Me.UpDownOutLow.DecimalPlaces = 2
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 220)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.Text = "20 mA ="
        '
        'UpDownOutHigh
        '
        Me.UpDownOutHigh.Location = New System.Drawing.Point(120, 218)
        Me.UpDownOutHigh.Name = "UpDownOutHigh"
        Me.UpDownOutHigh.Size = New System.Drawing.Size(110, 20)
        Me.UpDownOutHigh.DecimalPlaces = 2
        '
        'DataGridChannel1
        '
        Me.DataGridChannel1.Location = New System.Drawing.Point(10, 250)
        Me.DataGridChannel1.Name = "DataGridChannel1"
        Me.DataGridChannel1.Size = New System.Drawing.Size(300, 260)
        Me.DataGridChannel1.AllowUserToAddRows = False
        Me.DataGridChannel1.AllowUserToDeleteRows = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.lblIn1Signal)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.lblCh1Proces)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.lblCh1PerOut)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.lblOut1Signal)
        Me.Panel3.Location = New System.Drawing.Point(440, 35)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(200, 240)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 20)
        Me.Label9.Text = "I/P Signal"
        '
        'lblIn1Signal
        '
        Me.lblIn1Signal.Location = New System.Drawing.Point(10, 30)
        Me.lblIn1Signal.Name = "lblIn1Signal"
        Me.lblIn1Signal.Size = New System.Drawing.Size(170, 25)
        Me.lblIn1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 20)
        Me.Label10.Text = "Process"
        '
        'lblCh1Proces
        '
        Me.lblCh1Proces.Location = New System.Drawing.Point(10, 80)
        Me.lblCh1Proces.Name = "lblCh1Proces"
        Me.lblCh1Proces.Size = New System.Drawing.Size(170, 25)
        Me.lblCh1Proces.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 110)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 20)
        Me.Label11.Text = "% Output"
        '
        'lblCh1PerOut
        '
        Me.lblCh1PerOut.Location = New System.Drawing.Point(10, 130)
        Me.lblCh1PerOut.Name = "lblCh1PerOut"
        Me.lblCh1PerOut.Size = New System.Drawing.Size(170, 25)
        Me.lblCh1PerOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 20)
        Me.Label12.Text = "mA Output"
        '
        'lblOut1Signal
        '
        Me.lblOut1Signal.Location = New System.Drawing.Point(10, 180)
        Me.lblOut1Signal.Name = "lblOut1Signal"
        Me.lblOut1Signal.Size = New System.Drawing.Size(170, 25)
        Me.lblOut1Signal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'TTC_PRO
        '
        Me.ClientSize = New System.Drawing.Size(650, 565)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "TTC_PRO"
        CType(Me.filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Segments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOutLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownOutHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridChannel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBLtITLE As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSignalRangeLow As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSignalRangeHigh As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTagNumber1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtIn1ProcessUnits As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents filter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Segments As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents UpDownOutLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents UpDownOutHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents DataGridChannel1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblIn1Signal As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblCh1Proces As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblCh1PerOut As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblOut1Signal As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents Warning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
