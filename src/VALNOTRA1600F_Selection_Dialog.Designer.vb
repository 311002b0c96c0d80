<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VALNOTRA1600F_Selection_Dialog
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
        Me.lblInstruction = New System.Windows.Forms.Label()
        Me.butBasic = New System.Windows.Forms.Button()
        Me.butAdvanced = New System.Windows.Forms.Button()
        Me.butCounter = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInstruction
        '
        Me.lblInstruction.AutoSize = True
        Me.lblInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstruction.Location = New System.Drawing.Point(181, 9)
        Me.lblInstruction.Name = "lblInstruction"
        Me.lblInstruction.Size = New System.Drawing.Size(97, 18)
        Me.lblInstruction.TabIndex = 0
        Me.lblInstruction.Text = "Select Form :"
        '
        'butBasic
        '
        Me.butBasic.Location = New System.Drawing.Point(11, 32)
        Me.butBasic.Name = "butBasic"
        Me.butBasic.Size = New System.Drawing.Size(141, 23)
        Me.butBasic.TabIndex = 1
        Me.butBasic.Text = "VALNOTRA1600F - Basic"
        Me.butBasic.UseVisualStyleBackColor = True
        '
        'butAdvanced
        '
        Me.butAdvanced.Location = New System.Drawing.Point(158, 32)
        Me.butAdvanced.Name = "butAdvanced"
        Me.butAdvanced.Size = New System.Drawing.Size(141, 23)
        Me.butAdvanced.TabIndex = 2
        Me.butAdvanced.Text = "VALNOTRA1600F - Advanced"
        Me.butAdvanced.UseVisualStyleBackColor = True
        '
        'butCounter
        '
        Me.butCounter.Location = New System.Drawing.Point(305, 32)
        Me.butCounter.Name = "butCounter"
        Me.butCounter.Size = New System.Drawing.Size(141, 23)
        Me.butCounter.TabIndex = 3
        Me.butCounter.Text = "VALNOTRA1600F - Counter"
        Me.butCounter.UseVisualStyleBackColor = True
        '
        'VALNOTRA1600F_Selection_Dialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 78)
        Me.Controls.Add(Me.butCounter)
        Me.Controls.Add(Me.butAdvanced)
        Me.Controls.Add(Me.butBasic)
        Me.Controls.Add(Me.lblInstruction)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "VALNOTRA1600F_Selection_Dialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selection_Dialog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInstruction As System.Windows.Forms.Label
    Friend WithEvents butBasic As System.Windows.Forms.Button
    Friend WithEvents butAdvanced As System.Windows.Forms.Button
    Friend WithEvents butCounter As System.Windows.Forms.Button
End Class
