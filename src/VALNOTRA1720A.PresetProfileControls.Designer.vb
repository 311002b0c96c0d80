Partial Class VALNOTRA1720A
    Inherits System.Windows.Forms.Form

    Friend WithEvents PresetCH1InputC As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetCH2InputC As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetCH2Input As System.Windows.Forms.CheckBox
    Friend WithEvents panelCH1Output As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents FixedOutputSignal_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetFixedOut_1 As System.Windows.Forms.CheckBox
    Friend WithEvents FixedOutputSignal_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetFixedOut_2 As System.Windows.Forms.CheckBox
    Friend WithEvents lblslidewire_1 As System.Windows.Forms.Label
    Friend WithEvents Damp_Rise_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblslidewire_2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboProfileASource As System.Windows.Forms.ComboBox
    Friend WithEvents lblCH1outputRange As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblCH2outputRange As System.Windows.Forms.Label
    Friend WithEvents ProcessOut1degChigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProcessOut1degClow As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblrange1 As System.Windows.Forms.Label
    Friend WithEvents ProcessOut2DegCLow As System.Windows.Forms.NumericUpDown
    Friend WithEvents ProcessOut2degChigh As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTagNumber1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTagNumber2 As System.Windows.Forms.TextBox
    Friend WithEvents panel1Profile As System.Windows.Forms.Panel
    Friend WithEvents panel2Profile As System.Windows.Forms.Panel
    Friend WithEvents lblsegments1 As System.Windows.Forms.Label
    Friend WithEvents txtIn1ProcessUnits As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtIn2Processunits As System.Windows.Forms.TextBox
    Friend WithEvents DataGridChannel1 As System.Windows.Forms.DataGridView
    Friend WithEvents File As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SaveDeviceToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteFileToDeviceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadButtIn1SW As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtIn2SW As System.Windows.Forms.RadioButton
    Friend WithEvents SlideWireValue_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents SlideWireValue_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboProfileBSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
