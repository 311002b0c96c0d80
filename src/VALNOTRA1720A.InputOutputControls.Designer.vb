Partial Class VALNOTRA1720A
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UpDownOut2Low As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpDownOut2High As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblToSigOut_1 As System.Windows.Forms.Label
    Friend WithEvents UpDownOut1High As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadButtIn1TC As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtIn1RTD As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtIn2TC As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1sensor As System.Windows.Forms.Panel
    Friend WithEvents Panel2Sensor As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents RadButtOut2Volts As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtOut2mA As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtIn2RTD As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents RadButtOut1Volts As System.Windows.Forms.RadioButton
    Friend WithEvents RadButtOut1mA As System.Windows.Forms.RadioButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Write As System.Windows.Forms.ToolStripButton
    Friend WithEvents Read As System.Windows.Forms.ToolStripButton
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents Mem As System.Windows.Forms.ToolStripButton
    Friend WithEvents RecallMem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonScan As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents upDownOut1Low As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolStripButtonHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ValueLoadComCH1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ValueLoadComCH2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLoadCompCH1 As System.Windows.Forms.Label
    Friend WithEvents lblLoadCompCH2 As System.Windows.Forms.Label
    Friend WithEvents cboTcSelect_1 As System.Windows.Forms.ComboBox
    Friend WithEvents CboRtdSelect_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboTCSelect_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRtdSelect_2 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelOffset_1 As System.Windows.Forms.Label
    Friend WithEvents SensorOffsetCH1degC As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelOffset_2 As System.Windows.Forms.Label
    Friend WithEvents SensorOffsetCH2degC As System.Windows.Forms.NumericUpDown
    Friend WithEvents PresetCH1Input As System.Windows.Forms.CheckBox
End Class
