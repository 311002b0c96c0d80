' Declares the labels, button, panels, combo boxes and numeric up-down spinners of the DM670PM
' window, along with the form's private and public state fields. Because the class is Partial, the
' compiler merges these declarations with every other Partial DM670PM block into one Form type, so
' code in any of those blocks can use them. The WithEvents controls let handler methods attach to
' their events with Handles clauses. The plain fields start at their type defaults (False, zero or
' Nothing) until code assigns them.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DM670PM

    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer

    Friend WithEvents LabelNumber7 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber6 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber5 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber4 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber3 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber1 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber2 As System.Windows.Forms.Label
    Friend WithEvents lblRelayBMessage As System.Windows.Forms.Label
    Friend WithEvents lblRelayMessage As System.Windows.Forms.Label
    Friend WithEvents LabelNumber11 As System.Windows.Forms.Label
    Friend WithEvents LabelDisplayMenu As System.Windows.Forms.Label
    Friend WithEvents ResetRangesButton As System.Windows.Forms.Button
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A TableLayoutPanel places its child controls in a grid of rows and columns, so moving a
    ''' control between cells means changing its row and column settings rather than its pixel
    ''' location.
    ''' </summary>
    Friend WithEvents RangedTablePanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ComboBoxMsgA0 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCopyRange5 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange4 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange3 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange2 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange1 As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRange0 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each NumericUpDown exposes its Value as a Decimal and clamps it to the control's own Minimum
    ''' and Maximum.
    ''' </summary>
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
    Friend WithEvents lblRange1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMsgA7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxMsgA4 As System.Windows.Forms.ComboBox

#End Region

    ''' <summary>
    ''' These flags default to False until code assigns them.
    ''' </summary>
    Private preview As Boolean
    Private edit As Boolean
    Private offset As Boolean
    Private edit_sensor As Boolean
    ''' <summary>
    ''' String fields begin as Nothing rather than as a zero-length string, so code that reads them
    ''' before assignment must allow for that.
    ''' </summary>
    Private filename As String
    ''' <summary>
    ''' Public, so code outside this class can read or set it; as a Byte it holds 0 to 255.
    ''' </summary>
    Public PresentTab As Byte
    Public setup As Boolean
    Private display_temperature As Boolean
    ''' <summary>
    ''' Typed as Object, so it can hold any form, but members reached through it need a cast or late
    ''' binding.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' Declared without a size, so the array is Nothing until an array is assigned to it.
    ''' </summary>
    Private mlabel As System.Windows.Forms.Label()
    Private ConnectedTodevice As Boolean
    Private Mode As String
    Private last_log As Integer
    Private sensor_rangeText As String
    Private process_mode As Byte
    ''' <summary>
    ''' Declared Decimal, the same type as NumericUpDown.Value, so values move between them without
    ''' conversion.
    ''' </summary>
    Private PV_low As Decimal
    Private PV_high As Decimal
    Private TX_min_BAR_five_percent As Decimal
    Private TX_max_BAR_five_percent As Decimal
    Private pressure_units As Byte
    Private temperature_units As Byte
    Private TX_model As Byte
    ''' <summary>
    ''' Byte fields hold only 0 to 255.
    ''' </summary>
    Private TX_cal_day As Byte
    Private TX_cal_month As Byte
    Private TX_cal_year As Byte
    Private TX_Title As String
    Private writeicon As Boolean
    Private readicon As Boolean
    Private recordicon As Boolean
    Private sync As Boolean

End Class
