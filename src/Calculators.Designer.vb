<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Calculators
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PanelPV_To_Signal = New System.Windows.Forms.Panel
        Me.Process_Value = New System.Windows.Forms.Label
        Me.Output_Signal = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ConverterSignal = New System.Windows.Forms.NumericUpDown
        Me.ConverterPV = New System.Windows.Forms.NumericUpDown
        Me.PanelSignal = New System.Windows.Forms.Panel
        Me.SignalHigh = New System.Windows.Forms.NumericUpDown
        Me.SignalLow = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.PVHigh = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.PVLow = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Main = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.PanelPV_To_Signal.SuspendLayout()
        CType(Me.ConverterSignal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConverterPV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSignal.SuspendLayout()
        CType(Me.SignalHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SignalLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PVHigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PVLow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.PanelPV_To_Signal)
        Me.Panel1.Controls.Add(Me.PanelSignal)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Location = New System.Drawing.Point(134, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(585, 349)
        Me.Panel1.TabIndex = 0
        '
        'PanelPV_To_Signal
        '
        Me.PanelPV_To_Signal.BackColor = System.Drawing.Color.Transparent
        Me.PanelPV_To_Signal.Controls.Add(Me.Label13)
        Me.PanelPV_To_Signal.Controls.Add(Me.Label10)
        Me.PanelPV_To_Signal.Controls.Add(Me.Process_Value)
        Me.PanelPV_To_Signal.Controls.Add(Me.Output_Signal)
        Me.PanelPV_To_Signal.Controls.Add(Me.Label12)
        Me.PanelPV_To_Signal.Controls.Add(Me.Label3)
        Me.PanelPV_To_Signal.Controls.Add(Me.ConverterSignal)
        Me.PanelPV_To_Signal.Controls.Add(Me.ConverterPV)
        Me.PanelPV_To_Signal.Location = New System.Drawing.Point(6, 214)
        Me.PanelPV_To_Signal.Name = "PanelPV_To_Signal"
        Me.PanelPV_To_Signal.Size = New System.Drawing.Size(535, 132)
        Me.PanelPV_To_Signal.TabIndex = 1
        '
        'Process_Value
        '
        Me.Process_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Process_Value.ForeColor = System.Drawing.Color.Blue
        Me.Process_Value.Location = New System.Drawing.Point(128, 98)
        Me.Process_Value.Name = "Process_Value"
        Me.Process_Value.Size = New System.Drawing.Size(155, 22)
        Me.Process_Value.TabIndex = 204
        Me.Process_Value.Text = "20.000"
        Me.Process_Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Output_Signal
        '
        Me.Output_Signal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Output_Signal.ForeColor = System.Drawing.Color.Red
        Me.Output_Signal.Location = New System.Drawing.Point(390, 33)
        Me.Output_Signal.Name = "Output_Signal"
        Me.Output_Signal.Size = New System.Drawing.Size(105, 22)
        Me.Output_Signal.TabIndex = 203
        Me.Output_Signal.Text = "20.000"
        Me.Output_Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(315, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 17)
        Me.Label12.TabIndex = 202
        Me.Label12.Text = ">  ="
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(315, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 17)
        Me.Label3.TabIndex = 201
        Me.Label3.Text = "=  <"
        '
        'ConverterSignal
        '
        Me.ConverterSignal.DecimalPlaces = 3
        Me.ConverterSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConverterSignal.ForeColor = System.Drawing.Color.Red
        Me.ConverterSignal.Location = New System.Drawing.Point(393, 98)
        Me.ConverterSignal.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.ConverterSignal.Name = "ConverterSignal"
        Me.ConverterSignal.Size = New System.Drawing.Size(105, 22)
        Me.ConverterSignal.TabIndex = 198
        Me.ConverterSignal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ConverterSignal.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'ConverterPV
        '
        Me.ConverterPV.DecimalPlaces = 3
        Me.ConverterPV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConverterPV.ForeColor = System.Drawing.Color.Blue
        Me.ConverterPV.Location = New System.Drawing.Point(137, 33)
        Me.ConverterPV.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.ConverterPV.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.ConverterPV.Name = "ConverterPV"
        Me.ConverterPV.Size = New System.Drawing.Size(155, 22)
        Me.ConverterPV.TabIndex = 193
        Me.ConverterPV.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanelSignal
        '
        Me.PanelSignal.Controls.Add(Me.SignalHigh)
        Me.PanelSignal.Controls.Add(Me.SignalLow)
        Me.PanelSignal.Controls.Add(Me.Label8)
        Me.PanelSignal.Controls.Add(Me.Label7)
        Me.PanelSignal.Controls.Add(Me.PVHigh)
        Me.PanelSignal.Controls.Add(Me.Label6)
        Me.PanelSignal.Controls.Add(Me.PVLow)
        Me.PanelSignal.Controls.Add(Me.Label5)
        Me.PanelSignal.Controls.Add(Me.Label1)
        Me.PanelSignal.Controls.Add(Me.Label2)
        Me.PanelSignal.Location = New System.Drawing.Point(6, 39)
        Me.PanelSignal.Name = "PanelSignal"
        Me.PanelSignal.Size = New System.Drawing.Size(535, 138)
        Me.PanelSignal.TabIndex = 0
        '
        'SignalHigh
        '
        Me.SignalHigh.DecimalPlaces = 3
        Me.SignalHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SignalHigh.ForeColor = System.Drawing.Color.Red
        Me.SignalHigh.Location = New System.Drawing.Point(393, 105)
        Me.SignalHigh.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.SignalHigh.Name = "SignalHigh"
        Me.SignalHigh.Size = New System.Drawing.Size(105, 22)
        Me.SignalHigh.TabIndex = 198
        Me.SignalHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SignalHigh.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'SignalLow
        '
        Me.SignalLow.DecimalPlaces = 3
        Me.SignalLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SignalLow.ForeColor = System.Drawing.Color.Red
        Me.SignalLow.Location = New System.Drawing.Point(393, 66)
        Me.SignalLow.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.SignalLow.Name = "SignalLow"
        Me.SignalLow.Size = New System.Drawing.Size(105, 22)
        Me.SignalLow.TabIndex = 197
        Me.SignalLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.SignalLow.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(325, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 17)
        Me.Label8.TabIndex = 196
        Me.Label8.Text = "="
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(79, 107)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 17)
        Me.Label7.TabIndex = 195
        Me.Label7.Text = "High"
        '
        'PVHigh
        '
        Me.PVHigh.DecimalPlaces = 3
        Me.PVHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PVHigh.ForeColor = System.Drawing.Color.Blue
        Me.PVHigh.Location = New System.Drawing.Point(137, 105)
        Me.PVHigh.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.PVHigh.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.PVHigh.Name = "PVHigh"
        Me.PVHigh.Size = New System.Drawing.Size(155, 22)
        Me.PVHigh.TabIndex = 194
        Me.PVHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PVHigh.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(325, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 17)
        Me.Label6.TabIndex = 193
        Me.Label6.Text = "="
        '
        'PVLow
        '
        Me.PVLow.DecimalPlaces = 3
        Me.PVLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PVLow.ForeColor = System.Drawing.Color.Blue
        Me.PVLow.Location = New System.Drawing.Point(137, 66)
        Me.PVLow.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.PVLow.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.PVLow.Name = "PVLow"
        Me.PVLow.Size = New System.Drawing.Size(155, 22)
        Me.PVLow.TabIndex = 192
        Me.PVLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(79, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 17)
        Me.Label5.TabIndex = 191
        Me.Label5.Text = "Low"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(79, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 17)
        Me.Label1.TabIndex = 187
        Me.Label1.Text = "PROCESS VARIABLE"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(364, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 17)
        Me.Label2.TabIndex = 186
        Me.Label2.Text = "OUTPUT SIGNAL"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(9, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(280, 17)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = "Enter Process and Signal Ranges"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(9, 194)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(221, 17)
        Me.Label9.TabIndex = 187
        Me.Label9.Text = "Calculators"
        '
        'Main
        '
        Me.Main.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Main.Location = New System.Drawing.Point(21, 9)
        Me.Main.Name = "Main"
        Me.Main.Size = New System.Drawing.Size(503, 17)
        Me.Main.TabIndex = 188
        Me.Main.Text = "PV to SIGNAL to PV CALCULATOR"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(86, 395)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(688, 12)
        Me.Label11.TabIndex = 189
        Me.Label11.Text = "Note: the values represent ideals, no tolerances have been applied and no allowan" & _
            "ces for input source errors, or output measurement equipment errors have been us" & _
            "ed. "
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(31, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(221, 17)
        Me.Label10.TabIndex = 205
        Me.Label10.Text = "Process to Current"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(31, 71)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(221, 17)
        Me.Label13.TabIndex = 206
        Me.Label13.Text = "Current to Process"
        '
        'Calculators
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(851, 416)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Main)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Calculators"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PV to signal to PV Calculator"
        Me.Panel1.ResumeLayout(False)
        Me.PanelPV_To_Signal.ResumeLayout(False)
        CType(Me.ConverterSignal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConverterPV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSignal.ResumeLayout(False)
        CType(Me.SignalHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SignalLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PVHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PVLow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelSignal As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PVLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SignalHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents SignalLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PVHigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents PanelPV_To_Signal As System.Windows.Forms.Panel
    Friend WithEvents ConverterSignal As System.Windows.Forms.NumericUpDown
    Friend WithEvents ConverterPV As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Main As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Process_Value As System.Windows.Forms.Label
    Friend WithEvents Output_Signal As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label

End Class
