Imports System.IO.Ports
Imports Microsoft.Win32


Partial Class DM670PM
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents Panel3 As System.Windows.Forms.Panel

    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PressureCount As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonWrite As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonRead As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents READPROCESS As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Pressure As System.Windows.Forms.Label
    Friend WithEvents label_force_pressure_data As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1WorkingSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1WorkingLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripWarning As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Help As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelCal As System.Windows.Forms.Panel
    Friend WithEvents Calibration As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents TX_Cal As System.Windows.Forms.TextBox
    Public WithEvents PressureTxType As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButtonFileSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFileLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Sensor As System.Windows.Forms.TabPage
    Friend WithEvents Display_PV As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SyncClock As System.Windows.Forms.Button
    Friend WithEvents Relay As System.Windows.Forms.TabPage
    Friend WithEvents LowBandA As System.Windows.Forms.NumericUpDown
    Friend WithEvents DeadBandA As System.Windows.Forms.NumericUpDown
    Friend WithEvents HighBandA As System.Windows.Forms.NumericUpDown
    Friend WithEvents SetPoint_A As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDeadBandA As System.Windows.Forms.Label
    Friend WithEvents lblHighBandA As System.Windows.Forms.Label
    Friend WithEvents cboRelayA_Action As System.Windows.Forms.ComboBox
    Friend WithEvents lblSetpointA As System.Windows.Forms.Label
    Friend WithEvents PanelArelay As System.Windows.Forms.Panel
    Friend WithEvents RelayA_title As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents RelayA As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
End Class
