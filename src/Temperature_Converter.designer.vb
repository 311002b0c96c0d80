<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Temperature_Converter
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butCalculate = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtKelvin = New System.Windows.Forms.TextBox()
        Me.lblKelvinHeader = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtFahrenheit = New System.Windows.Forms.TextBox()
        Me.lblFahrenheitHeader = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtCelsius = New System.Windows.Forms.TextBox()
        Me.lblCelsiusHeader = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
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
        Me.Label7.Text = "Temperature Converter"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.Panel1.Controls.Add(Me.butCalculate)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Location = New System.Drawing.Point(12, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(292, 263)
        Me.Panel1.TabIndex = 20
        '
        'butCalculate
        '
        Me.butCalculate.BackColor = System.Drawing.Color.White
        Me.butCalculate.Location = New System.Drawing.Point(212, 235)
        Me.butCalculate.Name = "butCalculate"
        Me.butCalculate.Size = New System.Drawing.Size(75, 23)
        Me.butCalculate.TabIndex = 5
        Me.butCalculate.Text = "Calculate"
        Me.butCalculate.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel3.Controls.Add(Me.txtKelvin)
        Me.Panel3.Controls.Add(Me.lblKelvinHeader)
        Me.Panel3.Location = New System.Drawing.Point(6, 160)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(281, 69)
        Me.Panel3.TabIndex = 4
        '
        'txtKelvin
        '
        Me.txtKelvin.Location = New System.Drawing.Point(18, 37)
        Me.txtKelvin.Name = "txtKelvin"
        Me.txtKelvin.Size = New System.Drawing.Size(244, 20)
        Me.txtKelvin.TabIndex = 21
        Me.txtKelvin.Text = "273.15"
        Me.txtKelvin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblKelvinHeader
        '
        Me.lblKelvinHeader.AutoSize = True
        Me.lblKelvinHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKelvinHeader.ForeColor = System.Drawing.Color.White
        Me.lblKelvinHeader.Location = New System.Drawing.Point(68, 3)
        Me.lblKelvinHeader.Name = "lblKelvinHeader"
        Me.lblKelvinHeader.Size = New System.Drawing.Size(145, 31)
        Me.lblKelvinHeader.TabIndex = 9
        Me.lblKelvinHeader.Text = "Kelvin ( K )"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel2.Controls.Add(Me.txtFahrenheit)
        Me.Panel2.Controls.Add(Me.lblFahrenheitHeader)
        Me.Panel2.Location = New System.Drawing.Point(6, 85)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(281, 69)
        Me.Panel2.TabIndex = 3
        '
        'txtFahrenheit
        '
        Me.txtFahrenheit.Location = New System.Drawing.Point(18, 37)
        Me.txtFahrenheit.Name = "txtFahrenheit"
        Me.txtFahrenheit.Size = New System.Drawing.Size(244, 20)
        Me.txtFahrenheit.TabIndex = 20
        Me.txtFahrenheit.Text = "32"
        Me.txtFahrenheit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFahrenheitHeader
        '
        Me.lblFahrenheitHeader.AutoSize = True
        Me.lblFahrenheitHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFahrenheitHeader.ForeColor = System.Drawing.Color.White
        Me.lblFahrenheitHeader.Location = New System.Drawing.Point(35, 3)
        Me.lblFahrenheitHeader.Name = "lblFahrenheitHeader"
        Me.lblFahrenheitHeader.Size = New System.Drawing.Size(211, 31)
        Me.lblFahrenheitHeader.TabIndex = 8
        Me.lblFahrenheitHeader.Text = "Fahrenheit ( °F )"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel4.Controls.Add(Me.txtCelsius)
        Me.Panel4.Controls.Add(Me.lblCelsiusHeader)
        Me.Panel4.Location = New System.Drawing.Point(6, 10)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(281, 69)
        Me.Panel4.TabIndex = 2
        '
        'txtCelsius
        '
        Me.txtCelsius.Location = New System.Drawing.Point(18, 36)
        Me.txtCelsius.Name = "txtCelsius"
        Me.txtCelsius.Size = New System.Drawing.Size(244, 20)
        Me.txtCelsius.TabIndex = 19
        Me.txtCelsius.Text = "0"
        Me.txtCelsius.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCelsiusHeader
        '
        Me.lblCelsiusHeader.AutoSize = True
        Me.lblCelsiusHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCelsiusHeader.ForeColor = System.Drawing.Color.Red
        Me.lblCelsiusHeader.Location = New System.Drawing.Point(53, 3)
        Me.lblCelsiusHeader.Name = "lblCelsiusHeader"
        Me.lblCelsiusHeader.Size = New System.Drawing.Size(174, 31)
        Me.lblCelsiusHeader.TabIndex = 7
        Me.lblCelsiusHeader.Text = "Celsius ( °C )"
        '
        'Temperature_Converter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(316, 308)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Temperature_Converter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Temperature Converter"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtKelvin As System.Windows.Forms.TextBox
    Friend WithEvents lblKelvinHeader As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtFahrenheit As System.Windows.Forms.TextBox
    Friend WithEvents lblFahrenheitHeader As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtCelsius As System.Windows.Forms.TextBox
    Friend WithEvents lblCelsiusHeader As System.Windows.Forms.Label
    Friend WithEvents butCalculate As System.Windows.Forms.Button
End Class
