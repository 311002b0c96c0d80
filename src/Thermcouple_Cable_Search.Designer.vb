<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Thermcouple_Cable_Search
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblStandard = New System.Windows.Forms.Label()
        Me.cboStandard = New System.Windows.Forms.ComboBox()
        Me.lblSheath = New System.Windows.Forms.Label()
        Me.cboSheath = New System.Windows.Forms.ComboBox()
        Me.lblPositive = New System.Windows.Forms.Label()
        Me.cboPositive = New System.Windows.Forms.ComboBox()
        Me.lblNegative = New System.Windows.Forms.Label()
        Me.cboNegative = New System.Windows.Forms.ComboBox()
        Me.butSearch = New System.Windows.Forms.Button()
        Me.lstResults = New System.Windows.Forms.ListBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(15, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(236, 25)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Thermocouple Cable Search"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblStandard)
        Me.Panel1.Controls.Add(Me.cboStandard)
        Me.Panel1.Controls.Add(Me.lblSheath)
        Me.Panel1.Controls.Add(Me.cboSheath)
        Me.Panel1.Controls.Add(Me.lblPositive)
        Me.Panel1.Controls.Add(Me.cboPositive)
        Me.Panel1.Controls.Add(Me.lblNegative)
        Me.Panel1.Controls.Add(Me.cboNegative)
        Me.Panel1.Controls.Add(Me.butSearch)
        Me.Panel1.Controls.Add(Me.lstResults)
        Me.Panel1.Location = New System.Drawing.Point(12, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(352, 290)
        Me.Panel1.TabIndex = 20
        '
        'lblStandard
        '
        Me.lblStandard.AutoSize = True
        Me.lblStandard.ForeColor = System.Drawing.Color.White
        Me.lblStandard.Location = New System.Drawing.Point(8, 13)
        Me.lblStandard.Name = "lblStandard"
        Me.lblStandard.Text = "Standard"
        '
        'cboStandard
        '
        Me.cboStandard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStandard.Location = New System.Drawing.Point(140, 10)
        Me.cboStandard.Name = "cboStandard"
        Me.cboStandard.Size = New System.Drawing.Size(200, 21)
        Me.cboStandard.TabIndex = 1
        '
        'lblSheath
        '
        Me.lblSheath.AutoSize = True
        Me.lblSheath.ForeColor = System.Drawing.Color.White
        Me.lblSheath.Location = New System.Drawing.Point(8, 43)
        Me.lblSheath.Name = "lblSheath"
        Me.lblSheath.Text = "Sheath colour"
        '
        'cboSheath
        '
        Me.cboSheath.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSheath.Location = New System.Drawing.Point(140, 40)
        Me.cboSheath.Name = "cboSheath"
        Me.cboSheath.Size = New System.Drawing.Size(200, 21)
        Me.cboSheath.TabIndex = 2
        '
        'lblPositive
        '
        Me.lblPositive.AutoSize = True
        Me.lblPositive.ForeColor = System.Drawing.Color.White
        Me.lblPositive.Location = New System.Drawing.Point(8, 73)
        Me.lblPositive.Name = "lblPositive"
        Me.lblPositive.Text = "Positive ( + ) colour"
        '
        'cboPositive
        '
        Me.cboPositive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPositive.Location = New System.Drawing.Point(140, 70)
        Me.cboPositive.Name = "cboPositive"
        Me.cboPositive.Size = New System.Drawing.Size(200, 21)
        Me.cboPositive.TabIndex = 3
        '
        'lblNegative
        '
        Me.lblNegative.AutoSize = True
        Me.lblNegative.ForeColor = System.Drawing.Color.White
        Me.lblNegative.Location = New System.Drawing.Point(8, 103)
        Me.lblNegative.Name = "lblNegative"
        Me.lblNegative.Text = "Negative ( - ) colour"
        '
        'cboNegative
        '
        Me.cboNegative.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNegative.Location = New System.Drawing.Point(140, 100)
        Me.cboNegative.Name = "cboNegative"
        Me.cboNegative.Size = New System.Drawing.Size(200, 21)
        Me.cboNegative.TabIndex = 4
        '
        'butSearch
        '
        Me.butSearch.BackColor = System.Drawing.Color.White
        Me.butSearch.Location = New System.Drawing.Point(265, 130)
        Me.butSearch.Name = "butSearch"
        Me.butSearch.Size = New System.Drawing.Size(75, 23)
        Me.butSearch.TabIndex = 5
        Me.butSearch.Text = "Search"
        Me.butSearch.UseVisualStyleBackColor = False
        '
        'lstResults
        '
        Me.lstResults.Location = New System.Drawing.Point(8, 162)
        Me.lstResults.Name = "lstResults"
        Me.lstResults.Size = New System.Drawing.Size(332, 121)
        Me.lstResults.TabIndex = 6
        '
        'Thermcouple_Cable_Search
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(376, 335)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Thermcouple_Cable_Search"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Thermocouple Cable Search"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblStandard As System.Windows.Forms.Label
    Friend WithEvents cboStandard As System.Windows.Forms.ComboBox
    Friend WithEvents lblSheath As System.Windows.Forms.Label
    Friend WithEvents cboSheath As System.Windows.Forms.ComboBox
    Friend WithEvents lblPositive As System.Windows.Forms.Label
    Friend WithEvents cboPositive As System.Windows.Forms.ComboBox
    Friend WithEvents lblNegative As System.Windows.Forms.Label
    Friend WithEvents cboNegative As System.Windows.Forms.ComboBox
    Friend WithEvents butSearch As System.Windows.Forms.Button
    Friend WithEvents lstResults As System.Windows.Forms.ListBox
End Class
