<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tools_Menu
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
        Me.butPVtoSignal = New System.Windows.Forms.Button()
        Me.butTemperatureConverter = New System.Windows.Forms.Button()
        Me.butTCCableSearch = New System.Windows.Forms.Button()
        Me.butRTDCalculator = New System.Windows.Forms.Button()
        Me.butPressureConverter = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'butPVtoSignal
        '
        Me.butPVtoSignal.Location = New System.Drawing.Point(12, 12)
        Me.butPVtoSignal.Name = "butPVtoSignal"
        Me.butPVtoSignal.Size = New System.Drawing.Size(161, 23)
        Me.butPVtoSignal.TabIndex = 0
        Me.butPVtoSignal.Text = "PV to Signal"
        Me.butPVtoSignal.UseVisualStyleBackColor = True
        '
        'butTemperatureConverter
        '
        Me.butTemperatureConverter.Location = New System.Drawing.Point(12, 41)
        Me.butTemperatureConverter.Name = "butTemperatureConverter"
        Me.butTemperatureConverter.Size = New System.Drawing.Size(161, 23)
        Me.butTemperatureConverter.TabIndex = 1
        Me.butTemperatureConverter.Text = "Temperature Converter"
        Me.butTemperatureConverter.UseVisualStyleBackColor = True
        '
        'butTCCableSearch
        '
        Me.butTCCableSearch.Location = New System.Drawing.Point(12, 70)
        Me.butTCCableSearch.Name = "butTCCableSearch"
        Me.butTCCableSearch.Size = New System.Drawing.Size(161, 23)
        Me.butTCCableSearch.TabIndex = 3
        Me.butTCCableSearch.Text = "Thermocouple Cable Search"
        Me.butTCCableSearch.UseVisualStyleBackColor = True
        '
        'butRTDCalculator
        '
        Me.butRTDCalculator.Location = New System.Drawing.Point(12, 99)
        Me.butRTDCalculator.Name = "butRTDCalculator"
        Me.butRTDCalculator.Size = New System.Drawing.Size(161, 23)
        Me.butRTDCalculator.TabIndex = 4
        Me.butRTDCalculator.Text = "RTD Calculator"
        Me.butRTDCalculator.UseVisualStyleBackColor = True
        '
        'butPressureConverter
        '
        Me.butPressureConverter.Location = New System.Drawing.Point(12, 128)
        Me.butPressureConverter.Name = "butPressureConverter"
        Me.butPressureConverter.Size = New System.Drawing.Size(161, 23)
        Me.butPressureConverter.TabIndex = 5
        Me.butPressureConverter.Text = "Pressure Converter"
        Me.butPressureConverter.UseVisualStyleBackColor = True
        '
        'Tools_Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(185, 159)
        Me.Controls.Add(Me.butPressureConverter)
        Me.Controls.Add(Me.butRTDCalculator)
        Me.Controls.Add(Me.butTCCableSearch)
        Me.Controls.Add(Me.butTemperatureConverter)
        Me.Controls.Add(Me.butPVtoSignal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Tools_Menu"
        Me.Text = "Tools Menu"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butPVtoSignal As System.Windows.Forms.Button
    Friend WithEvents butTemperatureConverter As System.Windows.Forms.Button
    Friend WithEvents butTCCableSearch As System.Windows.Forms.Button
    Friend WithEvents butRTDCalculator As System.Windows.Forms.Button
    Friend WithEvents butPressureConverter As System.Windows.Forms.Button
End Class
