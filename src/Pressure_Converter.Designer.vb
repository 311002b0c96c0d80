<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pressure_Converter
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPressureInput = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPressureOutput = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCelsiusHeader = New System.Windows.Forms.Label()
        Me.cboPressureOutput = New System.Windows.Forms.ComboBox()
        Me.cboPressureInput = New System.Windows.Forms.ComboBox()
        Me.butCalculate = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(12, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(199, 25)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Pressure Converter"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtPressureInput)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtPressureOutput)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblCelsiusHeader)
        Me.Panel1.Controls.Add(Me.cboPressureOutput)
        Me.Panel1.Controls.Add(Me.cboPressureInput)
        Me.Panel1.Location = New System.Drawing.Point(17, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(387, 281)
        Me.Panel1.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(11, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 31)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Input :"
        '
        'txtPressureInput
        '
        Me.txtPressureInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPressureInput.Location = New System.Drawing.Point(14, 39)
        Me.txtPressureInput.Name = "txtPressureInput"
        Me.txtPressureInput.Size = New System.Drawing.Size(358, 29)
        Me.txtPressureInput.TabIndex = 12
        Me.txtPressureInput.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(11, 201)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 31)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Result :"
        '
        'txtPressureOutput
        '
        Me.txtPressureOutput.BackColor = System.Drawing.SystemColors.ControlDark
        Me.txtPressureOutput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPressureOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPressureOutput.Location = New System.Drawing.Point(14, 235)
        Me.txtPressureOutput.Name = "txtPressureOutput"
        Me.txtPressureOutput.Size = New System.Drawing.Size(358, 29)
        Me.txtPressureOutput.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(11, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 31)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "To :"
        '
        'lblCelsiusHeader
        '
        Me.lblCelsiusHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCelsiusHeader.ForeColor = System.Drawing.Color.White
        Me.lblCelsiusHeader.Location = New System.Drawing.Point(11, 77)
        Me.lblCelsiusHeader.Name = "lblCelsiusHeader"
        Me.lblCelsiusHeader.Size = New System.Drawing.Size(121, 31)
        Me.lblCelsiusHeader.TabIndex = 8
        Me.lblCelsiusHeader.Text = "From :"
        '
        'cboPressureOutput
        '
        Me.cboPressureOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPressureOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPressureOutput.FormattingEnabled = True
        Me.cboPressureOutput.Items.AddRange(New Object() {"atmosphere (atm)", "bar (b)", "hectopascal (hPa)", "kilogram per sq. cm (kgf/cm²)", "kilogram per sq. meter (kgf/m²)", "kilopascal (kPa)", "millibar", "millimeter of mercury (mmHg) ", "pascal (Pa)", "pounds per square foot (psf)", "pounds per square inch (psi)", "torr (Torr)"})
        Me.cboPressureOutput.Location = New System.Drawing.Point(14, 175)
        Me.cboPressureOutput.Name = "cboPressureOutput"
        Me.cboPressureOutput.Size = New System.Drawing.Size(358, 26)
        Me.cboPressureOutput.TabIndex = 1
        '
        'cboPressureInput
        '
        Me.cboPressureInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPressureInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPressureInput.FormattingEnabled = True
        Me.cboPressureInput.Items.AddRange(New Object() {"atmosphere (atm)", "bar (b)", "hectopascal (hPa)", "kilogram per sq. cm (kgf/cm²)", "kilogram per sq. meter (kgf/m²)", "kilopascal (kPa)", "millibar", "millimeter of mercury (mmHg) ", "pascal (Pa)", "pounds per square foot (psf)", "pounds per square inch (psi)", "torr (Torr)"})
        Me.cboPressureInput.Location = New System.Drawing.Point(14, 110)
        Me.cboPressureInput.Name = "cboPressureInput"
        Me.cboPressureInput.Size = New System.Drawing.Size(358, 26)
        Me.cboPressureInput.TabIndex = 0
        '
        'butCalculate
        '
        Me.butCalculate.BackColor = System.Drawing.Color.White
        Me.butCalculate.Location = New System.Drawing.Point(329, 324)
        Me.butCalculate.Name = "butCalculate"
        Me.butCalculate.Size = New System.Drawing.Size(75, 23)
        Me.butCalculate.TabIndex = 5
        Me.butCalculate.Text = "Calculate"
        Me.butCalculate.UseVisualStyleBackColor = False
        '
        'Pressure_Converter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(422, 358)
        Me.Controls.Add(Me.butCalculate)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label7)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pressure_Converter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pressure Converter"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents butCalculate As System.Windows.Forms.Button
    Friend WithEvents cboPressureOutput As System.Windows.Forms.ComboBox
    Friend WithEvents cboPressureInput As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPressureInput As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPressureOutput As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCelsiusHeader As System.Windows.Forms.Label
End Class
