' Loads instrument configuration from an XML file into one of four shared configuration objects,
' with one loader for each object. Each loader reads the whole file into a DataSet and walks the
' rows of table 0 by position. It uses the same position to pick a row from tables 1 through 13,
' so those tables act as parallel lists. A row whose RANGE is 5 or more only shows an "ERROR"
' message box. Any other row overwrites the same target fields, so after the loop the object holds
' the last accepted row.
Imports System.Data
Imports System.Globalization
Module input_xml
    ''' <summary>
    ''' Fills TX_CONFIG from the file and returns nothing. Unlike the HART loaders, it also stores
    ''' tables 10 to 13 in fp(44) to fp(47) and sets the output fields.
    ''' </summary>
    Public Sub get_input_xml(ByVal filename_input As String)
        Dim dataSet1 As New DataSet
        ' The table positions used below are the ones ReadXml infers from the file's element
        ' structure, so a file laid out differently shifts which data each position holds.
        dataSet1.ReadXml(filename_input)
        ' This guard only checks that one table exists, but the body reads tables up to 13 by
        ' position, so the file must produce at least 14 tables.
        If dataSet1.Tables.Count > 0 Then
            Dim index As Integer = 0
            ' The row count comes from table 0 alone, and every other table read below needs a row
            ' at each of those indexes. With three rows in table 0, for example, the loop visits
            ' indexes 0, 1 and 2.
            While index <= (dataSet1.Tables(0).Rows.Count - 1)
                ' RANGE is compared as a late-bound Object. A value of 4 passes, while 5 or more
                ' goes to the error branch and leaves TX_CONFIG unchanged for this row.
                If dataSet1.Tables(2).Rows(index).Item("RANGE") < 5 Then


                    TX_CONFIG.title = dataSet1.Tables(1).Rows(index).Item("NAME")
                    ' The first limit pair comes from table 2, with the high limit in slot 1 and
                    ' the low limit in slot 0. InvariantCulture makes "12.5" parse as 12.5
                    ' whatever the system locale is.
                    TX_CONFIG.config_input_float(1) = Convert.ToDecimal(dataSet1.Tables(2).Rows(index).Item("HIGH_LIMIT"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_input_float(0) = Convert.ToDecimal(dataSet1.Tables(2).Rows(index).Item("LOW_LIMIT"), CultureInfo.InvariantCulture)

                    ' RANGE has already been checked to be below 5. TYPE, ORDER and SEGMENT from
                    ' tables 3 to 5 fill slots 0 to 2.
                    TX_CONFIG.config_input_byte(3) = Convert.ToDecimal(dataSet1.Tables(2).Rows(index).Item("RANGE"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_input_byte(0) = Convert.ToDecimal(dataSet1.Tables(3).Rows(index).Item("TYPE"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_input_byte(1) = Convert.ToDecimal(dataSet1.Tables(4).Rows(index).Item("ORDER"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_input_byte(2) = Convert.ToDecimal(dataSet1.Tables(5).Rows(index).Item("SEGMENT"), CultureInfo.InvariantCulture)
                    ' Table 6 supplies a second limit pair, high in slot 3 and low in slot 2;
                    ' these are copied into the output range further down.
                    TX_CONFIG.config_input_float(3) = Convert.ToDecimal(dataSet1.Tables(6).Rows(index).Item("HIGH_LIMIT"), CultureInfo.InvariantCulture)
                    TX_CONFIG.config_input_float(2) = Convert.ToDecimal(dataSet1.Tables(6).Rows(index).Item("LOW_LIMIT"), CultureInfo.InvariantCulture)
                    TX_CONFIG.units = dataSet1.Tables(7).Rows(index).Item("NAME")

                    ' Clearing all 48 entries (0 to 47) first means any slot this row does not
                    ' write holds 0 rather than a value from an earlier row or call.
                    Dim counter As Byte = 0
                    While counter <= 47
                        TX_CONFIG.fp(counter) = 0.0
                        counter += 1
                    End While

                    counter = 1
                    While counter <= 44
                        ' The column names are built as "C1" to "C44" and land one slot lower, so
                        ' C1 goes to fp(0) and C44 goes to fp(43).
                        TX_CONFIG.fp(counter - 1) = Convert.ToDecimal(dataSet1.Tables(9).Rows(index).Item("C" & counter), CultureInfo.InvariantCulture)
                        counter += 1
                    End While
                    ' Tables 10 to 13 each give one VALUE, placed right after the C columns, so
                    ' every fp entry of TX_CONFIG is written.
                    TX_CONFIG.fp(44) = Convert.ToDecimal(dataSet1.Tables(10).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)
                    TX_CONFIG.fp(45) = Convert.ToDecimal(dataSet1.Tables(11).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)
                    TX_CONFIG.fp(46) = Convert.ToDecimal(dataSet1.Tables(12).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)
                    TX_CONFIG.fp(47) = Convert.ToDecimal(dataSet1.Tables(13).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)


                    'output
                    TX_CONFIG.tag_number = " "

                    ' Slots 0 and 1 are replaced a few lines down by the table 6 limits. Only
                    ' slots 4 and 5 and the four integers keep the values set here.
                    TX_CONFIG.config_output_floats(0) = 0.0
                    TX_CONFIG.config_output_floats(1) = 100
                    TX_CONFIG.config_output_floats(4) = 4
                    TX_CONFIG.config_output_floats(5) = 20
                    TX_CONFIG.config_output_int(0) = 0
                    TX_CONFIG.config_output_int(1) = 0
                    TX_CONFIG.config_output_int(2) = 1
                    TX_CONFIG.config_output_int(3) = 0

                    ' The output range follows the second input limit pair. For example, table 6
                    ' limits of 0 and 150 give output slots 0 and 1 of 0 and 150.
                    TX_CONFIG.config_output_floats(0) = TX_CONFIG.config_input_float(2)
                    TX_CONFIG.config_output_floats(1) = TX_CONFIG.config_input_float(3)
                    TX_CONFIG.config_output_floats(2) = 21.5
                    TX_CONFIG.config_output_floats(3) = 0.0
                Else
                    ' The message names no row, and the loop carries on. A rejected row leaves
                    ' whatever an earlier accepted row stored.
                    MessageBox.Show("ERROR")
                End If


                ' This line advances past rejected rows as well as accepted ones, because it sits
                ' after both branches.
                index += 1
            End While
        End If
 
    End Sub

    ''' <summary>
    ''' Fills HART_RTD_CONFIG using the same table reads as get_input_xml. It sets no output fields
    ''' and places tables 10 to 13 one slot lower in fp.
    ''' </summary>
    Public Sub get_hart_rtd_xml(ByVal filename_input As String)
        Dim dataSet1 As New DataSet
        dataSet1.ReadXml(filename_input)
        If dataSet1.Tables.Count > 0 Then
            Dim index As Integer = 0
            While index <= (dataSet1.Tables(0).Rows.Count - 1)
                If dataSet1.Tables(2).Rows(index).Item("RANGE") < 5 Then


                    HART_RTD_CONFIG.title = dataSet1.Tables(1).Rows(index).Item("NAME")
                    HART_RTD_CONFIG.config_input_float(1) = Convert.ToDecimal(dataSet1.Tables(2).Rows(index).Item("HIGH_LIMIT"), CultureInfo.InvariantCulture)
                    HART_RTD_CONFIG.config_input_float(0) = Convert.ToDecimal(dataSet1.Tables(2).Rows(index).Item("LOW_LIMIT"), CultureInfo.InvariantCulture)

                    HART_RTD_CONFIG.config_input_byte(3) = Convert.ToDecimal(dataSet1.Tables(2).Rows(index).Item("RANGE"), CultureInfo.InvariantCulture)
                    HART_RTD_CONFIG.config_input_byte(0) = Convert.ToDecimal(dataSet1.Tables(3).Rows(index).Item("TYPE"), CultureInfo.InvariantCulture)
                    HART_RTD_CONFIG.config_input_byte(1) = Convert.ToDecimal(dataSet1.Tables(4).Rows(index).Item("ORDER"), CultureInfo.InvariantCulture)
                    HART_RTD_CONFIG.config_input_byte(2) = Convert.ToDecimal(dataSet1.Tables(5).Rows(index).Item("SEGMENT"), CultureInfo.InvariantCulture)
                    HART_RTD_CONFIG.config_input_float(3) = Convert.ToDecimal(dataSet1.Tables(6).Rows(index).Item("HIGH_LIMIT"), CultureInfo.InvariantCulture)
                    HART_RTD_CONFIG.config_input_float(2) = Convert.ToDecimal(dataSet1.Tables(6).Rows(index).Item("LOW_LIMIT"), CultureInfo.InvariantCulture)
                    HART_RTD_CONFIG.units = dataSet1.Tables(7).Rows(index).Item("NAME")

                    Dim counter As Byte = 0
                    While counter <= 47
                        HART_RTD_CONFIG.fp(counter) = 0.0
                        counter += 1
                    End While

                    counter = 1
                    While counter <= 44
                        HART_RTD_CONFIG.fp(counter - 1) = Convert.ToDecimal(dataSet1.Tables(9).Rows(index).Item("C" & counter), CultureInfo.InvariantCulture)
                        counter += 1
                    End While
                    ' These writes start at fp(43), so table 10's VALUE replaces the C44 written
                    ' by the loop above. fp(47) keeps the 0 from the clearing pass.
                    HART_RTD_CONFIG.fp(43) = Convert.ToDecimal(dataSet1.Tables(10).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)
                    HART_RTD_CONFIG.fp(44) = Convert.ToDecimal(dataSet1.Tables(11).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)
                    HART_RTD_CONFIG.fp(45) = Convert.ToDecimal(dataSet1.Tables(12).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)
                    HART_RTD_CONFIG.fp(46) = Convert.ToDecimal(dataSet1.Tables(13).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)

                Else
                    MessageBox.Show("ERROR")
                End If


                index += 1
            End While
        End If

    End Sub

    ''' <summary>
    ''' Uses the same reads and fp placement as get_hart_rtd_xml, but writes to HART_TC_CONFIG.
    ''' </summary>
    Public Sub get_hart_tc_xml(ByVal filename_input As String)
        Dim dataSet1 As New DataSet
        dataSet1.ReadXml(filename_input)
        If dataSet1.Tables.Count > 0 Then
            Dim index As Integer = 0
            While index <= (dataSet1.Tables(0).Rows.Count - 1)
                If dataSet1.Tables(2).Rows(index).Item("RANGE") < 5 Then


                    HART_TC_CONFIG.title = dataSet1.Tables(1).Rows(index).Item("NAME")
                    HART_TC_CONFIG.config_input_float(1) = Convert.ToDecimal(dataSet1.Tables(2).Rows(index).Item("HIGH_LIMIT"), CultureInfo.InvariantCulture)
                    HART_TC_CONFIG.config_input_float(0) = Convert.ToDecimal(dataSet1.Tables(2).Rows(index).Item("LOW_LIMIT"), CultureInfo.InvariantCulture)

                    HART_TC_CONFIG.config_input_byte(3) = Convert.ToDecimal(dataSet1.Tables(2).Rows(index).Item("RANGE"), CultureInfo.InvariantCulture)
                    HART_TC_CONFIG.config_input_byte(0) = Convert.ToDecimal(dataSet1.Tables(3).Rows(index).Item("TYPE"), CultureInfo.InvariantCulture)
                    HART_TC_CONFIG.config_input_byte(1) = Convert.ToDecimal(dataSet1.Tables(4).Rows(index).Item("ORDER"), CultureInfo.InvariantCulture)
                    HART_TC_CONFIG.config_input_byte(2) = Convert.ToDecimal(dataSet1.Tables(5).Rows(index).Item("SEGMENT"), CultureInfo.InvariantCulture)
                    HART_TC_CONFIG.config_input_float(3) = Convert.ToDecimal(dataSet1.Tables(6).Rows(index).Item("HIGH_LIMIT"), CultureInfo.InvariantCulture)
                    HART_TC_CONFIG.config_input_float(2) = Convert.ToDecimal(dataSet1.Tables(6).Rows(index).Item("LOW_LIMIT"), CultureInfo.InvariantCulture)
                    HART_TC_CONFIG.units = dataSet1.Tables(7).Rows(index).Item("NAME")

                    Dim counter As Byte = 0
                    While counter <= 47
                        HART_TC_CONFIG.fp(counter) = 0.0
                        counter += 1
                    End While

                    counter = 1
                    While counter <= 44
                        HART_TC_CONFIG.fp(counter - 1) = Convert.ToDecimal(dataSet1.Tables(9).Rows(index).Item("C" & counter), CultureInfo.InvariantCulture)
                        counter += 1
                    End While
                    ' As in the RTD loader, fp(43) ends up holding table 10's VALUE and fp(47)
                    ' stays 0.
                    HART_TC_CONFIG.fp(43) = Convert.ToDecimal(dataSet1.Tables(10).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)
                    HART_TC_CONFIG.fp(44) = Convert.ToDecimal(dataSet1.Tables(11).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)
                    HART_TC_CONFIG.fp(45) = Convert.ToDecimal(dataSet1.Tables(12).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)
                    HART_TC_CONFIG.fp(46) = Convert.ToDecimal(dataSet1.Tables(13).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)

                Else
                    MessageBox.Show("ERROR")
                End If


                index += 1
            End While
        End If

    End Sub

    ''' <summary>
    ''' Uses the same reads and fp placement as get_hart_rtd_xml, but writes to HART_PROFILE_CONFIG.
    ''' None of the four loaders reads table 8.
    ''' </summary>
    Public Sub get_hart_profile_xml(ByVal filename_input As String)
        Dim dataSet1 As New DataSet
        dataSet1.ReadXml(filename_input)
        If dataSet1.Tables.Count > 0 Then
            Dim index As Integer = 0
            While index <= (dataSet1.Tables(0).Rows.Count - 1)
                ' The RANGE check guards every field write. A file whose rows all have a RANGE of
                ' 5 or more leaves HART_PROFILE_CONFIG untouched and shows one message box per
                ' row.
                If dataSet1.Tables(2).Rows(index).Item("RANGE") < 5 Then

                    HART_PROFILE_CONFIG.title = dataSet1.Tables(1).Rows(index).Item("NAME")
                    HART_PROFILE_CONFIG.config_input_float(1) = Convert.ToDecimal(dataSet1.Tables(2).Rows(index).Item("HIGH_LIMIT"), CultureInfo.InvariantCulture)
                    HART_PROFILE_CONFIG.config_input_float(0) = Convert.ToDecimal(dataSet1.Tables(2).Rows(index).Item("LOW_LIMIT"), CultureInfo.InvariantCulture)

                    HART_PROFILE_CONFIG.config_input_byte(3) = Convert.ToDecimal(dataSet1.Tables(2).Rows(index).Item("RANGE"), CultureInfo.InvariantCulture)
                    HART_PROFILE_CONFIG.config_input_byte(0) = Convert.ToDecimal(dataSet1.Tables(3).Rows(index).Item("TYPE"), CultureInfo.InvariantCulture)
                    HART_PROFILE_CONFIG.config_input_byte(1) = Convert.ToDecimal(dataSet1.Tables(4).Rows(index).Item("ORDER"), CultureInfo.InvariantCulture)
                    HART_PROFILE_CONFIG.config_input_byte(2) = Convert.ToDecimal(dataSet1.Tables(5).Rows(index).Item("SEGMENT"), CultureInfo.InvariantCulture)
                    HART_PROFILE_CONFIG.config_input_float(3) = Convert.ToDecimal(dataSet1.Tables(6).Rows(index).Item("HIGH_LIMIT"), CultureInfo.InvariantCulture)
                    HART_PROFILE_CONFIG.config_input_float(2) = Convert.ToDecimal(dataSet1.Tables(6).Rows(index).Item("LOW_LIMIT"), CultureInfo.InvariantCulture)
                    HART_PROFILE_CONFIG.units = dataSet1.Tables(7).Rows(index).Item("NAME")

                    Dim counter As Byte = 0
                    While counter <= 47
                        HART_PROFILE_CONFIG.fp(counter) = 0.0
                        counter += 1
                    End While

                    counter = 1
                    While counter <= 44
                        HART_PROFILE_CONFIG.fp(counter - 1) = Convert.ToDecimal(dataSet1.Tables(9).Rows(index).Item("C" & counter), CultureInfo.InvariantCulture)
                        counter += 1
                    End While
                    ' The placement matches the other HART loaders: tables 10 to 13 fill fp(43) to
                    ' fp(46), replacing C44 and leaving fp(47) at 0.
                    HART_PROFILE_CONFIG.fp(43) = Convert.ToDecimal(dataSet1.Tables(10).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)
                    HART_PROFILE_CONFIG.fp(44) = Convert.ToDecimal(dataSet1.Tables(11).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)
                    HART_PROFILE_CONFIG.fp(45) = Convert.ToDecimal(dataSet1.Tables(12).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)
                    HART_PROFILE_CONFIG.fp(46) = Convert.ToDecimal(dataSet1.Tables(13).Rows(index).Item("VALUE"), CultureInfo.InvariantCulture)

                Else
                    MessageBox.Show("ERROR")
                End If


                index += 1
            End While
        End If

    End Sub

End Module
