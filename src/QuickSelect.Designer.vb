<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuickSelect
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonOpenForm = New System.Windows.Forms.Button()
        Me.LblSelectedDescription = New System.Windows.Forms.Label()
        Me.LblSelectedItem = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(362, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Configuration Lead Connected: Select Product:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(16, 35)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(359, 166)
        Me.TreeView1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ButtonOpenForm)
        Me.Panel1.Controls.Add(Me.LblSelectedDescription)
        Me.Panel1.Controls.Add(Me.LblSelectedItem)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(16, 207)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(359, 73)
        Me.Panel1.TabIndex = 2
        '
        'ButtonOpenForm
        '
        Me.ButtonOpenForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOpenForm.Location = New System.Drawing.Point(321, 18)
        Me.ButtonOpenForm.Name = "ButtonOpenForm"
        Me.ButtonOpenForm.Size = New System.Drawing.Size(36, 37)
        Me.ButtonOpenForm.TabIndex = 2
        Me.ButtonOpenForm.Text = "-->"
        Me.ButtonOpenForm.UseVisualStyleBackColor = True
        '
        'LblSelectedDescription
        '
        Me.LblSelectedDescription.Location = New System.Drawing.Point(3, 53)
        Me.LblSelectedDescription.Name = "LblSelectedDescription"
        Me.LblSelectedDescription.Size = New System.Drawing.Size(353, 20)
        Me.LblSelectedDescription.TabIndex = 3
        Me.LblSelectedDescription.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'LblSelectedItem
        '
        Me.LblSelectedItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSelectedItem.Location = New System.Drawing.Point(47, 28)
        Me.LblSelectedItem.Name = "LblSelectedItem"
        Me.LblSelectedItem.Size = New System.Drawing.Size(267, 25)
        Me.LblSelectedItem.TabIndex = 1
        Me.LblSelectedItem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Product Selected:"
        '
        'QuickSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(391, 292)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(407, 330)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(407, 330)
        Me.Name = "QuickSelect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quick Select"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonOpenForm As System.Windows.Forms.Button
    Friend WithEvents LblSelectedItem As System.Windows.Forms.Label
    Friend WithEvents LblSelectedDescription As System.Windows.Forms.Label
End Class
