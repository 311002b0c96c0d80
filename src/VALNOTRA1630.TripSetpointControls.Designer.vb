Partial Class VALNOTRA1630
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ElectricalSiganl As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ProcessData As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Timerscan As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents lblSetpointA As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSignalRangeHigh As System.Windows.Forms.TextBox
    Friend WithEvents txtSignalRangeLow As System.Windows.Forms.TextBox
    Friend WithEvents lblSetpointB As System.Windows.Forms.Label
    Friend WithEvents cboTripBEdit As System.Windows.Forms.ComboBox
    Friend WithEvents cboTripAEdit As System.Windows.Forms.ComboBox
    Friend WithEvents lblHighBandA As System.Windows.Forms.Label
    Friend WithEvents SetPointB As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetPointA As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblHighBandB As System.Windows.Forms.Label
    Friend WithEvents DeadBandB As System.Windows.Forms.NumericUpDown
    Friend WithEvents DeadBandA As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolStripWarning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cboUnitsEdit As System.Windows.Forms.ComboBox
    Friend WithEvents lblselectedunits As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboTypeEdit As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblUnits1 As System.Windows.Forms.Label
End Class
