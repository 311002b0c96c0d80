''' <summary>
''' Connection diagram window of the VALNOTRA1605TC, opened from its editor's connection button.
''' </summary>
Public Class VALNOTRA1605TCConnectionWizard
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Builds the diagram window, with the picture filling the form and zooming as it resizes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.New_VALNOTRA1605_Drawings
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        '
        'VALNOTRA1605TCConnectionWizard
        '
        Me.ClientSize = New System.Drawing.Size(941, 503)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "VALNOTRA1605TCConnectionWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VALNOTRA1605TC Connection Diagram"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
End Class
