''' <summary>
''' Finds the thermocouple type of an extension/compensating cable from its colours: sheath,
''' positive and negative conductor, under the common colour-code standards. "Any" matches every
''' value.
''' </summary>
Public Class Thermcouple_Cable_Search

    ''' <summary>
    ''' Type, standard, sheath, positive, negative.
    ''' </summary>
    Dim cables As String() = {
        "K,IEC 60584-3,Green,Green,White", "J,IEC 60584-3,Black,Black,White", "T,IEC 60584-3,Brown,Brown,White",
        "E,IEC 60584-3,Violet,Violet,White", "N,IEC 60584-3,Pink,Pink,White", "R / S,IEC 60584-3,Orange,Orange,White",
        "B,IEC 60584-3,Grey,Grey,White",
        "K,ANSI MC96.1,Yellow,Yellow,Red", "J,ANSI MC96.1,Black,White,Red", "T,ANSI MC96.1,Blue,Blue,Red",
        "E,ANSI MC96.1,Violet,Violet,Red", "N,ANSI MC96.1,Orange,Orange,Red", "R / S,ANSI MC96.1,Green,Black,Red",
        "B,ANSI MC96.1,Grey,Grey,Red",
        "K,BS 1843,Red,Brown,Blue", "J,BS 1843,Black,Yellow,Blue", "T,BS 1843,Blue,White,Blue",
        "E,BS 1843,Brown,Brown,Blue", "N,BS 1843,Orange,Orange,Blue", "R / S,BS 1843,Green,White,Blue",
        "K,DIN 43714,Green,Red,Green", "J,DIN 43714,Blue,Red,Blue", "T,DIN 43714,Brown,Red,Brown",
        "E,DIN 43714,Black,Red,Black", "R / S,DIN 43714,White,Red,White", "B,DIN 43714,Grey,Red,Grey",
        "K,JIS C1610,Blue,Red,White", "J,JIS C1610,Yellow,Red,White", "T,JIS C1610,Brown,Red,White",
        "E,JIS C1610,Violet,Red,White", "R / S,JIS C1610,Black,Red,White", "B,JIS C1610,Grey,Red,White"}

    ''' <summary>
    ''' Fills each of the four filter boxes with "Any" followed by the distinct values of one column
    ''' of cables, in the order they first appear. It then preselects "Any", so a search with no box
    ''' changed lists every cable.
    ''' </summary>
    Private Sub Thermcouple_Cable_Search_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim boxes As ComboBox() = {cboStandard, cboSheath, cboPositive, cboNegative}
        For i As Integer = 0 To 3
            ' Box i reads field i + 1 because field 0 holds the type, which is the result and not
            ' a filter. For example, cboSheath (i = 1) lists column 2.
            Dim column As Integer = i + 1
            boxes(i).Items.Add("Any")
            ' Distinct keeps the first occurrence, so the sheath list begins with the IEC 60584-3
            ' colours Green, Black, Brown and then carries on with colours not yet seen.
            boxes(i).Items.AddRange(cables.Select(Function(c) c.Split(","c)(column)).Distinct().ToArray())
            boxes(i).SelectedIndex = 0
        Next
    End Sub

    Private Sub butSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSearch.Click
        lstResults.Items.Clear()
        Dim wanted As String() = {cboStandard.Text, cboSheath.Text, cboPositive.Text, cboNegative.Text}
        For Each cable As String In cables
            Dim f As String() = cable.Split(","c)
            ' A cable matches only when each of the four box texts is "Any" or equals its field
            ' exactly. The test is case-sensitive and uses Text, so a typed colour absent from the
            ' list matches nothing.
            If Enumerable.Range(0, 4).All(Function(i) wanted(i) = "Any" Or wanted(i) = f(i + 1)) Then
                lstResults.Items.Add("Type " & f(0) & "  -  " & f(1) & "  (sheath " & f(2) & ", + " & f(3) & ", - " & f(4) & ")")
            End If
        Next
        ' Without this line the list would stay blank when no row passes the filter.
        If lstResults.Items.Count = 0 Then lstResults.Items.Add("No thermocouple cable has these colours")
    End Sub
End Class
