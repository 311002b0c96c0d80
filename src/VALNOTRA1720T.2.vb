Partial Public Class VALNOTRA1720T
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' The bound is the last index, so this holds 8193 bytes, indices 0 to 8192.
    ''' </summary>
    Private preset_buffer As Byte() = New Byte(8192) {}
    Private Limit As Decimal() = New Decimal(3) {}
    Private pb As Image() = New Image(7) {}

#Region " Initialize "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    'Dispose overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs even if disposing the components throws, so the base form is still disposed.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
