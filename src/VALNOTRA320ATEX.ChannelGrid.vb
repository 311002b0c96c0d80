' Shows the profile's configured input-to-PV point pairs in a two-column grid. Draw_X_Y_Grid_1
' rebuilds the grid from X_Y_Table, styles it and sorts it by input; a header click redraws it,
' and each row header is painted with its number.
Partial Public Class VALNOTRA320ATEX
    Inherits System.Windows.Forms.Form

    Sub Draw_X_Y_Grid_1()
        If loading Then Exit Sub
        Dim oldHeaderFont As Font = DataGridChannel.ColumnHeadersDefaultCellStyle.Font
        DataGridChannel.ColumnHeadersDefaultCellStyle.Font = New Font(PanelProfile.Font, FontStyle.Regular)
        ' The replaced header font is disposed only when no panel, grid or cell style still holds
        ' that same Font object, since they would keep using it.
        If oldHeaderFont IsNot Nothing AndAlso oldHeaderFont IsNot PanelProfile.Font AndAlso oldHeaderFont IsNot DataGridChannel.Font AndAlso oldHeaderFont IsNot DataGridChannel.DefaultCellStyle.Font Then oldHeaderFont.Dispose()
        DataGridChannel.DataSource = X_Y_Table()
        DataGridChannel.Columns(0).Width = 60
        DataGridChannel.Columns(0).DefaultCellStyle.ForeColor = Color.Blue
        DataGridChannel.Columns(1).Width = 140
        DataGridChannel.Columns(1).DefaultCellStyle.ForeColor = Color.Crimson
        ' This sort is reapplied on every redraw, so any header click resets the order to input
        ' ascending.
        DataGridChannel.Sort(DataGridChannel.Columns(0), ComponentModel.ListSortDirection.Ascending)
    End Sub

    Function X_Y_Table() As Data.DataTable
        Dim xyTable As New Data.DataTable
        xyTable.Clear()
        xyTable.Columns.Add((profile_input_Units), GetType(Decimal))
        xyTable.Columns.Add("(PV) " & PV_units, GetType(Decimal))

        Dim index As Byte = 1
        For index = 1 To HART_PROFILE_CONFIG.config_input_byte(2)
            ' fp stores the pairs back to back: point 3 reads fp(4) as input and fp(5) as PV.
            xyTable.Rows.Add(Format((HART_PROFILE_CONFIG.fp((index - 1) * 2)), "#0.000"), Format(HART_PROFILE_CONFIG.fp(1 + (index - 1) * 2), "######0.000"))
        Next index
        Return xyTable
    End Function

    Private Sub DataGridChannel_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridChannel.ColumnHeaderMouseClick
        Draw_X_Y_Grid_1()
    End Sub
    ' Show row numbers. 
    Private Sub DataGridChannel_RowPostPaint(ByVal sender As Object,
        ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DataGridChannel.RowPostPaint
        Using b As New SolidBrush(DataGridChannel.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(e.RowIndex + 1.ToString(Globalization.CultureInfo.CurrentUICulture),
            DataGridChannel.DefaultCellStyle.Font,
            b, e.RowBounds.Location.X + 20,
            e.RowBounds.Location.Y + 4)
        End Using
    End Sub


End Class
