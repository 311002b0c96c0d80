<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ATEX_Config_Selection_Dialog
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.valnotra310xButton = New System.Windows.Forms.Button
        Me.valnotra210xButton = New System.Windows.Forms.Button
        Me.VALNOTRA320xButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(566, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Atex Configurator Connected -  Select the form of the product that you wish to lo" & _
            "ad  :-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'valnotra310xButton
        '
        Me.valnotra310xButton.Location = New System.Drawing.Point(142, 53)
        Me.valnotra310xButton.Name = "valnotra310xButton"
        Me.valnotra310xButton.Size = New System.Drawing.Size(108, 23)
        Me.valnotra310xButton.TabIndex = 1
        Me.valnotra310xButton.Text = "310X"
        Me.valnotra310xButton.UseVisualStyleBackColor = True
        '
        'valnotra210xButton
        '
        Me.valnotra210xButton.Location = New System.Drawing.Point(15, 53)
        Me.valnotra210xButton.Name = "valnotra210xButton"
        Me.valnotra210xButton.Size = New System.Drawing.Size(108, 23)
        Me.valnotra210xButton.TabIndex = 2
        Me.valnotra210xButton.Text = "210X"
        Me.valnotra210xButton.UseVisualStyleBackColor = True
        '
        'VALNOTRA320xButton
        '
        Me.VALNOTRA320xButton.Location = New System.Drawing.Point(265, 53)
        Me.VALNOTRA320xButton.Name = "VALNOTRA320xButton"
        Me.VALNOTRA320xButton.Size = New System.Drawing.Size(108, 23)
        Me.VALNOTRA320xButton.TabIndex = 3
        Me.VALNOTRA320xButton.Text = "320(X)"
        Me.VALNOTRA320xButton.UseVisualStyleBackColor = True
        '
        'ATEX_Config_Selection_Dialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 96)
        Me.Controls.Add(Me.VALNOTRA320xButton)
        Me.Controls.Add(Me.valnotra210xButton)
        Me.Controls.Add(Me.valnotra310xButton)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ATEX_Config_Selection_Dialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ATEX_Config_Selection_Dialog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents valnotra310xButton As System.Windows.Forms.Button
    Friend WithEvents valnotra210xButton As System.Windows.Forms.Button
    Friend WithEvents VALNOTRA320xButton As System.Windows.Forms.Button
End Class
