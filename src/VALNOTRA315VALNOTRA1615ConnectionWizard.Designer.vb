<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VALNOTRA315VALNOTRA1615ConnectionWizard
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
        Me.ListConnection = New System.Windows.Forms.ListBox()
        Me.PictureDiagram = New System.Windows.Forms.PictureBox()
        Me.ButClose = New System.Windows.Forms.Button()
        CType(Me.PictureDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListConnection
        '
        Me.ListConnection.Items.AddRange(New Object() {"2 Wire RTD", "3 Wire RTD", "4 Wire RTD", "Thermocouple", "mV", "Slide Wire", "Dual RTD", "Dual Thermocouple", "Dual mV", "Output"})
        Me.ListConnection.Location = New System.Drawing.Point(12, 12)
        Me.ListConnection.Name = "ListConnection"
        Me.ListConnection.Size = New System.Drawing.Size(150, 160)
        Me.ListConnection.TabIndex = 0
        '
        'PictureDiagram
        '
        Me.PictureDiagram.Location = New System.Drawing.Point(174, 12)
        Me.PictureDiagram.Name = "PictureDiagram"
        Me.PictureDiagram.Size = New System.Drawing.Size(600, 450)
        Me.PictureDiagram.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureDiagram.TabIndex = 1
        Me.PictureDiagram.TabStop = False
        '
        'ButClose
        '
        Me.ButClose.Location = New System.Drawing.Point(699, 472)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(75, 23)
        Me.ButClose.TabIndex = 2
        Me.ButClose.Text = "Close"
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'VALNOTRA315VALNOTRA1615ConnectionWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 507)
        Me.Controls.Add(Me.ListConnection)
        Me.Controls.Add(Me.PictureDiagram)
        Me.Controls.Add(Me.ButClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "VALNOTRA315VALNOTRA1615ConnectionWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connection Diagram"
        CType(Me.PictureDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListConnection As System.Windows.Forms.ListBox
    Friend WithEvents PictureDiagram As System.Windows.Forms.PictureBox
    Friend WithEvents ButClose As System.Windows.Forms.Button
End Class
