' A designer-generated partial Windows Forms class that declares the form's buttons, text boxes,
' panels, labels and timers as WithEvents fields, along with a block of form-level state. The
' constructor hands all setup to InitializeComponent. Dispose releases the designer's component
' container and then the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VALNOTRA162DP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All construction work is delegated to InitializeComponent; the constructor adds no other
    ''' setup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the container
        ' throws.
        Try
            ' The container is disposed only on an explicit dispose call (disposing True), and
            ' only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets handlers bind to them with Handles clauses. Friend
    ''' access exposes them to the whole assembly.
    ''' </summary>
    Friend WithEvents ExitCal As System.Windows.Forms.Button
    Friend WithEvents ButtonFactoryReset As System.Windows.Forms.Button
    Friend WithEvents cmdReadCal As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Cal150R As System.Windows.Forms.Button
    Friend WithEvents txtCal150R As System.Windows.Forms.TextBox
    Friend WithEvents Cal100R As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtCalSampleCH2 As System.Windows.Forms.TextBox
    Friend WithEvents PresetCH2_20mA As System.Windows.Forms.Button
    Friend WithEvents PresetCH2_4mA As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_20mA_CH2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_4mA_CH2 As System.Windows.Forms.TextBox
    Friend WithEvents CalCH2_20mA As System.Windows.Forms.Button
    Friend WithEvents CalCH2_4mA As System.Windows.Forms.Button
    Friend WithEvents txtCalSampleCH1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetCH1_20mA As System.Windows.Forms.Button
    Friend WithEvents PresetCH1_4mA As System.Windows.Forms.Button
    Friend WithEvents TxtCalData_20mA_CH1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCalData_4mA_CH1 As System.Windows.Forms.TextBox
    Friend WithEvents CalCH1_20mA As System.Windows.Forms.Button
    Friend WithEvents CalCH1_4mA As System.Windows.Forms.Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

#Region "Variables"
    ''' <summary>
    ''' Class-level Dim fields are Private. Until they are assigned, the Booleans start False, the
    ''' Strings start as Nothing and the Integers start at zero.
    ''' </summary>
    Dim connection, preview, edit, offset, edit_sensor As Boolean
    Dim my_filename, filename As String
    Dim logTimer, logRate As Integer
    Dim my_time, my_date, my_units_1, my_units_2 As String
    Public PresentTab As Byte
    Public setup As Boolean
    ''' <summary>
    ''' Because the field is typed as Object, any member access through it is late-bound.
    ''' </summary>
    Private CallingForm As Object
    ''' <summary>
    ''' The array is declared without a size, so it stays Nothing until something allocates it.
    ''' </summary>
    Private mlabel() As Label
    Dim ConnectedTodevice As Boolean
    'Process Calibation variable
    Dim in_min, in_max, max_process_1, min_process_1, max_process_2, min_process_2, out_High_process_1, out_High_process_2, out_Low_process_1, out_Low_process_2 As Decimal
    ''' <summary>
    ''' These private strings start as Nothing, and the Decimal fields above them start at zero.
    ''' </summary>
    Private Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10 As String
    Dim writeicon, readicon, recordicon, sync As Boolean
#End Region

End Class
