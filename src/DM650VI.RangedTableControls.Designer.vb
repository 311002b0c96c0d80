Partial Class DM650VI
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelCopyRange2 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange1 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange0 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownRange7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRange1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRange7 As System.Windows.Forms.Label
    Friend WithEvents lblRange5 As System.Windows.Forms.Label
    Friend WithEvents lblRange4 As System.Windows.Forms.Label
    Friend WithEvents lblRange3 As System.Windows.Forms.Label
    Friend WithEvents lblRange2 As System.Windows.Forms.Label
    Friend WithEvents lblRange0 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMsgB7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblRange1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMsgA7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxAlert7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert0 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAlert1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblRange6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMsgB1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgB0 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCopyRange6 As System.Windows.Forms.Label
    Friend WithEvents LabelMsgBHeader As System.Windows.Forms.Label
    Friend WithEvents LabelMsgAHeader As System.Windows.Forms.Label
    Friend WithEvents LabelAlertHeader As System.Windows.Forms.Label
    Friend WithEvents LabelRangeHeader As System.Windows.Forms.Label
    Friend WithEvents ButtonConDiagram As System.Windows.Forms.Button

    Friend WithEvents Label3 As System.Windows.Forms.Label

    Friend WithEvents Panelrelay As System.Windows.Forms.Panel
    Friend WithEvents Label90 As System.Windows.Forms.Label

End Class
