<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class recovery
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
        Me.VALNOTRA206P_Default = New System.Windows.Forms.Button()
        Me.VALNOTRA206TC_Default = New System.Windows.Forms.Button()
        Me.VALNOTRA203TH_Default = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LblConfigurator = New System.Windows.Forms.Label()
        Me.TTR200_Default = New System.Windows.Forms.Button()
        Me.HTR200V_Default = New System.Windows.Forms.Button()
        Me.TTC200_Default = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'VALNOTRA206P_Default
        '
        Me.VALNOTRA206P_Default.Location = New System.Drawing.Point(69, 83)
        Me.VALNOTRA206P_Default.Name = "VALNOTRA206P_Default"
        Me.VALNOTRA206P_Default.Size = New System.Drawing.Size(226, 35)
        Me.VALNOTRA206P_Default.TabIndex = 0
        Me.VALNOTRA206P_Default.Text = "VALNOTRA206P Default"
        Me.VALNOTRA206P_Default.UseVisualStyleBackColor = True
        '
        'VALNOTRA206TC_Default
        '
        Me.VALNOTRA206TC_Default.Location = New System.Drawing.Point(69, 139)
        Me.VALNOTRA206TC_Default.Name = "VALNOTRA206TC_Default"
        Me.VALNOTRA206TC_Default.Size = New System.Drawing.Size(226, 35)
        Me.VALNOTRA206TC_Default.TabIndex = 1
        Me.VALNOTRA206TC_Default.Text = "VALNOTRA206TC Default"
        Me.VALNOTRA206TC_Default.UseVisualStyleBackColor = True
        '
        'VALNOTRA203TH_Default
        '
        Me.VALNOTRA203TH_Default.Location = New System.Drawing.Point(69, 198)
        Me.VALNOTRA203TH_Default.Name = "VALNOTRA203TH_Default"
        Me.VALNOTRA203TH_Default.Size = New System.Drawing.Size(226, 35)
        Me.VALNOTRA203TH_Default.TabIndex = 2
        Me.VALNOTRA203TH_Default.Text = "VALNOTRA203TH Default"
        Me.VALNOTRA203TH_Default.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'LblConfigurator
        '
        Me.LblConfigurator.AutoSize = True
        Me.LblConfigurator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblConfigurator.ForeColor = System.Drawing.Color.Red
        Me.LblConfigurator.Location = New System.Drawing.Point(66, 25)
        Me.LblConfigurator.Name = "LblConfigurator"
        Me.LblConfigurator.Size = New System.Drawing.Size(245, 16)
        Me.LblConfigurator.TabIndex = 3
        Me.LblConfigurator.Text = "Configurator not connected to USB"
        '
        'TTR200_Default
        '
        Me.TTR200_Default.Location = New System.Drawing.Point(325, 83)
        Me.TTR200_Default.Name = "TTR200_Default"
        Me.TTR200_Default.Size = New System.Drawing.Size(226, 35)
        Me.TTR200_Default.TabIndex = 4
        Me.TTR200_Default.Text = "TTR200 HTR200 Default"
        Me.TTR200_Default.UseVisualStyleBackColor = True
        '
        'HTR200V_Default
        '
        Me.HTR200V_Default.Location = New System.Drawing.Point(325, 139)
        Me.HTR200V_Default.Name = "HTR200V_Default"
        Me.HTR200V_Default.Size = New System.Drawing.Size(226, 35)
        Me.HTR200V_Default.TabIndex = 5
        Me.HTR200V_Default.Text = "HTR200V Default"
        Me.HTR200V_Default.UseVisualStyleBackColor = True
        '
        'TTC200_Default
        '
        Me.TTC200_Default.Location = New System.Drawing.Point(325, 198)
        Me.TTC200_Default.Name = "TTC200_Default"
        Me.TTC200_Default.Size = New System.Drawing.Size(226, 35)
        Me.TTC200_Default.TabIndex = 6
        Me.TTC200_Default.Text = "TTC200 Default"
        Me.TTC200_Default.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(69, 256)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(226, 35)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "VALNOTRA203W Default"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'recovery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(666, 325)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TTC200_Default)
        Me.Controls.Add(Me.HTR200V_Default)
        Me.Controls.Add(Me.TTR200_Default)
        Me.Controls.Add(Me.LblConfigurator)
        Me.Controls.Add(Me.VALNOTRA203TH_Default)
        Me.Controls.Add(Me.VALNOTRA206TC_Default)
        Me.Controls.Add(Me.VALNOTRA206P_Default)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "recovery"
        Me.Text = "LOOP TRANSMITTER RECOVERY"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VALNOTRA206P_Default As System.Windows.Forms.Button
    Friend WithEvents VALNOTRA206TC_Default As System.Windows.Forms.Button
    Friend WithEvents VALNOTRA203TH_Default As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LblConfigurator As System.Windows.Forms.Label
    Friend WithEvents TTR200_Default As System.Windows.Forms.Button
    Friend WithEvents HTR200V_Default As System.Windows.Forms.Button
    Friend WithEvents TTC200_Default As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
