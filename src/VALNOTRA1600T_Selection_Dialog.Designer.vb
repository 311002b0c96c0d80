<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VALNOTRA1600T_Selection_Dialog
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
        Me.butAdvanced = New System.Windows.Forms.Button()
        Me.butBasic = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'butAdvanced
        '
        Me.butAdvanced.Location = New System.Drawing.Point(163, 32)
        Me.butAdvanced.Name = "butAdvanced"
        Me.butAdvanced.Size = New System.Drawing.Size(141, 23)
        Me.butAdvanced.TabIndex = 6
        Me.butAdvanced.Text = "VALNOTRA1600T - Advanced"
        Me.butAdvanced.UseVisualStyleBackColor = True
        '
        'butBasic
        '
        Me.butBasic.Location = New System.Drawing.Point(16, 32)
        Me.butBasic.Name = "butBasic"
        Me.butBasic.Size = New System.Drawing.Size(141, 23)
        Me.butBasic.TabIndex = 5
        Me.butBasic.Text = "VALNOTRA1600T - Basic"
        Me.butBasic.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(112, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 18)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Select Form :"
        '
        'VALNOTRA1600T_Selection_Dialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(321, 80)
        Me.Controls.Add(Me.butAdvanced)
        Me.Controls.Add(Me.butBasic)
        Me.Controls.Add(Me.Label1)
        Me.Name = "VALNOTRA1600T_Selection_Dialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selection Dialog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butAdvanced As System.Windows.Forms.Button
    Friend WithEvents butBasic As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
