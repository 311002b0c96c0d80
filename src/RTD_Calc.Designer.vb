<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RTD_Calc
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butCalculate = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtResistance = New System.Windows.Forms.TextBox()
        Me.lblResistanceHeader = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtTemperature = New System.Windows.Forms.TextBox()
        Me.lblTemperatureHeader = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(15, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(236, 25)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "RTD Calculator (Pt100)"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.Panel1.Controls.Add(Me.butCalculate)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Location = New System.Drawing.Point(12, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(292, 188)
        Me.Panel1.TabIndex = 20
        '
        'butCalculate
        '
        Me.butCalculate.BackColor = System.Drawing.Color.White
        Me.butCalculate.Location = New System.Drawing.Point(212, 160)
        Me.butCalculate.Name = "butCalculate"
        Me.butCalculate.Size = New System.Drawing.Size(75, 23)
        Me.butCalculate.TabIndex = 5
        Me.butCalculate.Text = "Calculate"
        Me.butCalculate.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel2.Controls.Add(Me.txtResistance)
        Me.Panel2.Controls.Add(Me.lblResistanceHeader)
        Me.Panel2.Location = New System.Drawing.Point(6, 85)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(281, 69)
        Me.Panel2.TabIndex = 3
        '
        'txtResistance
        '
        Me.txtResistance.Location = New System.Drawing.Point(18, 37)
        Me.txtResistance.Name = "txtResistance"
        Me.txtResistance.Size = New System.Drawing.Size(244, 20)
        Me.txtResistance.TabIndex = 20
        Me.txtResistance.Text = "100"
        Me.txtResistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblResistanceHeader
        '
        Me.lblResistanceHeader.AutoSize = True
        Me.lblResistanceHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResistanceHeader.ForeColor = System.Drawing.Color.White
        Me.lblResistanceHeader.Location = New System.Drawing.Point(35, 3)
        Me.lblResistanceHeader.Name = "lblResistanceHeader"
        Me.lblResistanceHeader.Size = New System.Drawing.Size(211, 31)
        Me.lblResistanceHeader.TabIndex = 8
        Me.lblResistanceHeader.Text = "Resistance ( Ω )"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel4.Controls.Add(Me.txtTemperature)
        Me.Panel4.Controls.Add(Me.lblTemperatureHeader)
        Me.Panel4.Location = New System.Drawing.Point(6, 10)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(281, 69)
        Me.Panel4.TabIndex = 2
        '
        'txtTemperature
        '
        Me.txtTemperature.Location = New System.Drawing.Point(18, 36)
        Me.txtTemperature.Name = "txtTemperature"
        Me.txtTemperature.Size = New System.Drawing.Size(244, 20)
        Me.txtTemperature.TabIndex = 19
        Me.txtTemperature.Text = "0"
        Me.txtTemperature.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTemperatureHeader
        '
        Me.lblTemperatureHeader.AutoSize = True
        Me.lblTemperatureHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemperatureHeader.ForeColor = System.Drawing.Color.Red
        Me.lblTemperatureHeader.Location = New System.Drawing.Point(20, 3)
        Me.lblTemperatureHeader.Name = "lblTemperatureHeader"
        Me.lblTemperatureHeader.Size = New System.Drawing.Size(240, 31)
        Me.lblTemperatureHeader.TabIndex = 7
        Me.lblTemperatureHeader.Text = "Temperature ( °C )"
        '
        'RTD_Calc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(316, 233)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "RTD_Calc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RTD Calculator"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtResistance As System.Windows.Forms.TextBox
    Friend WithEvents lblResistanceHeader As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtTemperature As System.Windows.Forms.TextBox
    Friend WithEvents lblTemperatureHeader As System.Windows.Forms.Label
    Friend WithEvents butCalculate As System.Windows.Forms.Button
End Class
