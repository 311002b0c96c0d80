' Loads a saved two-channel configuration from an XML file into the shared DATA_1 and DATA_2
' objects. The file comes from one of two places: a fixed quick folder, named after
' filename_quick, or a file the user picks in Welcome.LoadFileDialog. DS_1.ReadXml turns the file
' into a DataSet whose tables are read only by position. Table 2 holds the TYPE checked against
' filename_quick, tables 3 to 20 fill DATA_1, and tables 21 to 38 fill DATA_2 in the same order.
' Every runtime error jumps to one handler that shows a message, so a file that fails partway can
' leave DATA_1 and DATA_2 partly overwritten.
Imports System.Xml
Imports System.IO
Partial Module XML_file_Handler


    ''' <summary>
    ''' When quick is True the file is read from the quick folder; otherwise the user picks one. In
    ''' both modes filename_quick is also the TYPE value the file's rows must carry before anything
    ''' is copied.
    ''' </summary>
    Public Sub get_xml(ByVal quick As Boolean, ByVal filename_quick As String)

        ' Any exception from here on jumps to err_. This covers a missing file, malformed XML, a
        ' table index past the end, an absent column or a value that will not convert. Assignments
        ' made before the failure are not undone.
        On Error GoTo err_

        Dim DS_1 As New DataSet
        Dim x As Integer
        Dim file_name As String
        ' The path below is built from the folder that GetSpecialFolderLocation returns for
        ' COMMON_APPDATA.
        Dim VariableLocate As New specialfolder
        ' A Byte is enough because it only counts 1 to 44. Concatenated with "C", it forms the
        ' column names C1 to C44.
        Dim index As Byte

        ' The quick path is set before the branch, and the quick branch rebuilds the same value.
        ' With filename_quick "ABC" the path ends in \USB Speed Link Data\USB_Link\quick\ABC.xml
        ' under the Supplier_Name folder. In the dialog branch this value is replaced once the
        ' user confirms a file.
        file_name = (VariableLocate.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & _
            Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml")


        If quick = True Then
            file_name = (VariableLocate.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & _
                    Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml")

            ' The check happens before ReadXml. A missing quick file is reported as empty memory
            ' rather than reaching the general error handler.
            If (File.Exists(file_name)) Then

            Else

                MessageBox.Show("Memory is empty.")
                ' Leaving here means DATA_1 and DATA_2 keep their current values.
                Exit Sub
            End If
        Else
            ' The dialog opens on the last path loaded or saved through config_apppath.
            With Welcome.LoadFileDialog
                'Load Existing File
                .Title = "Open Existing File"
                .FileName = config_apppath
                ' Both filter entries are the same. FilterIndex is 1-based, so the value 2 below
                ' selects the second one.
                .Filter = "All files (*.xml)|*.xml|" & "All files (*.xml)|*.xml"
                .FilterIndex = 2
                ' Restores the process's current directory after the dialog closes, so later
                ' relative paths are not affected by where the user browsed.
                .RestoreDirectory = True
                If .ShowDialog() = DialogResult.OK Then
                    file_name = .FileName
                    ' Remembered so the next open dialog starts at this file.
                    config_apppath = .FileName

                Else
                    ' Cancelling returns without touching DATA_1 or DATA_2.
                    Exit Sub
                End If
            End With

        End If
        ' Without a schema, ReadXml infers one: each repeated or nested element becomes its own
        ' table and every column is a string. The numeric indexes below assume one fixed element
        ' layout. A file with extra or missing elements shifts the tables, so reads either fail
        ' into err_ or pull the wrong data.
        DS_1.ReadXml(file_name)

        ' This only proves at least one table exists. Tables up to index 38 are used below, so a
        ' shorter file still ends in err_.
        If DS_1.Tables.Count > 0 Then


            ' The loop bound comes from table 0's row count, but row x is read from every other
            ' table. Each of those tables therefore needs at least as many rows as table 0. With
            ' one row in table 0 the loop runs once, for x = 0. With more rows, each later
            ' matching row overwrites the values copied from the earlier ones.
            For x = 0 To DS_1.Tables(0).Rows.Count - 1

                ' Item returns an Object, so this comparison is late-bound. A string TYPE is
                ' compared with filename_quick as text.
                If DS_1.Tables(2).Rows(x).Item(("TYPE")) = filename_quick Then

                    ' The inferred columns hold strings, so Convert.ToDecimal parses them using
                    ' the current culture's number format. A value such as "1,5" reads differently
                    ' under different regional settings.
                    DATA_1.inputValue(0) = Convert.ToDecimal(DS_1.Tables(3).Rows(x).Item(("SIGNAL_LOW")))
                    DATA_1.inputValue(1) = Convert.ToDecimal(DS_1.Tables(3).Rows(x).Item(("SIGNAL_HIGH")))
                    DATA_1.inputValue(2) = Convert.ToDecimal(DS_1.Tables(3).Rows(x).Item(("PROCESS_LOW")))
                    DATA_1.inputValue(3) = Convert.ToDecimal(DS_1.Tables(3).Rows(x).Item(("PROCESS_HIGH")))

                    ' These assign the string cell directly and rely on Visual Basic's implicit
                    ' conversion to the array's element type. Text that cannot convert raises an
                    ' error into err_.
                    DATA_1.inputInt(0) = DS_1.Tables(4).Rows(x).Item(("LIN_TYPE"))
                    DATA_1.inputInt(1) = DS_1.Tables(4).Rows(x).Item(("LIN_ORDER"))
                    DATA_1.inputInt(2) = DS_1.Tables(4).Rows(x).Item(("LIN_SEGMENTS"))
                    DATA_1.inputInt(3) = DS_1.Tables(4).Rows(x).Item(("LIN_INPUT_TYPE"))

                    ' Eight values per block, including the two spare slots. Every column name
                    ' must exist in table 5, even for spares, or the read fails.
                    DATA_1.outAnaValue(0) = Convert.ToDecimal(DS_1.Tables(5).Rows(x).Item(("PROCESS_LOW")))
                    DATA_1.outAnaValue(1) = Convert.ToDecimal(DS_1.Tables(5).Rows(x).Item(("PROCESS_HIGH")))
                    DATA_1.outAnaValue(2) = Convert.ToDecimal(DS_1.Tables(5).Rows(x).Item(("ERROR_SIGNAL")))
                    DATA_1.outAnaValue(3) = Convert.ToDecimal(DS_1.Tables(5).Rows(x).Item(("OFFSET")))
                    DATA_1.outAnaValue(4) = Convert.ToDecimal(DS_1.Tables(5).Rows(x).Item(("SIGNAL_LOW")))
                    DATA_1.outAnaValue(5) = Convert.ToDecimal(DS_1.Tables(5).Rows(x).Item(("SIGNAL_HIGH")))
                    DATA_1.outAnaValue(6) = Convert.ToDecimal(DS_1.Tables(5).Rows(x).Item(("SPARE_1")))
                    DATA_1.outAnaValue(7) = Convert.ToDecimal(DS_1.Tables(5).Rows(x).Item(("SPARE_2")))

                    ' Like the input integers, these use implicit conversion rather than
                    ' Convert.ToDecimal.
                    DATA_1.outAnaInt(0) = DS_1.Tables(6).Rows(x).Item(("SIGNAL_TYPE"))
                    DATA_1.outAnaInt(1) = DS_1.Tables(6).Rows(x).Item(("SIGNAL_SOURCE"))
                    DATA_1.outAnaInt(2) = DS_1.Tables(6).Rows(x).Item(("FILTER_TC"))
                    DATA_1.outAnaInt(3) = DS_1.Tables(6).Rows(x).Item(("MATHS"))
                    DATA_1.outAnaInt(4) = DS_1.Tables(6).Rows(x).Item(("OUTPUT_RISE"))
                    DATA_1.outAnaInt(5) = DS_1.Tables(6).Rows(x).Item(("OUTPUT_FALL"))
                    DATA_1.outAnaInt(6) = DS_1.Tables(6).Rows(x).Item(("SPARE_1"))
                    DATA_1.outAnaInt(7) = DS_1.Tables(6).Rows(x).Item(("SPARE_2"))

                    ' Trip values fill slots 0 to 3 for A and 4 to 7 for B, and the same A/B split
                    ' applies to the trip integers below.
                    DATA_1.outTripValue(0) = Convert.ToDecimal(DS_1.Tables(7).Rows(x).Item(("SETPOINT_A")))
                    DATA_1.outTripValue(1) = Convert.ToDecimal(DS_1.Tables(7).Rows(x).Item(("DEAD_BAND_A")))
                    DATA_1.outTripValue(2) = Convert.ToDecimal(DS_1.Tables(7).Rows(x).Item(("PROPORTION_BAND_A")))
                    DATA_1.outTripValue(3) = Convert.ToDecimal(DS_1.Tables(7).Rows(x).Item(("SPARE_1")))
                    DATA_1.outTripValue(4) = Convert.ToDecimal(DS_1.Tables(7).Rows(x).Item(("SETPOINT_B")))
                    DATA_1.outTripValue(5) = Convert.ToDecimal(DS_1.Tables(7).Rows(x).Item(("DEAD_BAND_B")))
                    DATA_1.outTripValue(6) = Convert.ToDecimal(DS_1.Tables(7).Rows(x).Item(("PROPORTION_BAND_B")))
                    DATA_1.outTripValue(7) = Convert.ToDecimal(DS_1.Tables(7).Rows(x).Item(("SPARE_2")))

                    DATA_1.outTripInt(0) = DS_1.Tables(8).Rows(x).Item(("TRIP_A_ACTION"))
                    DATA_1.outTripInt(1) = DS_1.Tables(8).Rows(x).Item(("TRIP_A_ON_DELAY"))
                    DATA_1.outTripInt(2) = DS_1.Tables(8).Rows(x).Item(("TRIP_A_OFF_DELAY"))
                    DATA_1.outTripInt(3) = DS_1.Tables(8).Rows(x).Item(("SPARE_1"))
                    DATA_1.outTripInt(4) = DS_1.Tables(8).Rows(x).Item(("TRIP_B_ACTION"))
                    DATA_1.outTripInt(5) = DS_1.Tables(8).Rows(x).Item(("TRIP_B_ON_DELAY"))
                    DATA_1.outTripInt(6) = DS_1.Tables(8).Rows(x).Item(("TRIP_B_OFF_DELAY"))
                    DATA_1.outTripInt(7) = DS_1.Tables(8).Rows(x).Item(("SPARE_2"))

                    ' Unlike the other value blocks, the maths values skip Convert.ToDecimal.
                    ' Their conversion depends on mathValue's element type and the implicit
                    ' conversion rules.
                    DATA_1.mathValue(0) = DS_1.Tables(9).Rows(x).Item(("MATHS_1"))
                    DATA_1.mathValue(1) = DS_1.Tables(9).Rows(x).Item(("MATHS_2"))
                    DATA_1.mathValue(2) = DS_1.Tables(9).Rows(x).Item(("MATHS_3"))
                    DATA_1.mathValue(3) = DS_1.Tables(9).Rows(x).Item(("MATHS_4"))
                    DATA_1.mathValue(4) = DS_1.Tables(9).Rows(x).Item(("MATHS_5"))
                    DATA_1.mathValue(5) = DS_1.Tables(9).Rows(x).Item(("MATHS_6"))
                    DATA_1.mathValue(6) = DS_1.Tables(9).Rows(x).Item(("MATHS_7"))
                    DATA_1.mathValue(7) = DS_1.Tables(9).Rows(x).Item(("MATHS_8"))

                    ' Communication settings are copied as stored. No range check is made here on
                    ' address, baud rate, parity or stop bits.
                    DATA_1.commsInt(0) = DS_1.Tables(10).Rows(x).Item(("ADDRESS"))
                    DATA_1.commsInt(1) = DS_1.Tables(10).Rows(x).Item(("BAUD_RATE"))
                    DATA_1.commsInt(2) = DS_1.Tables(10).Rows(x).Item(("PARITY"))
                    DATA_1.commsInt(3) = DS_1.Tables(10).Rows(x).Item(("STOP_BIT"))
                    DATA_1.commsInt(4) = DS_1.Tables(10).Rows(x).Item(("COMMS_1"))
                    DATA_1.commsInt(5) = DS_1.Tables(10).Rows(x).Item(("COMMS_2"))
                    DATA_1.commsInt(6) = DS_1.Tables(10).Rows(x).Item(("COMMS_3"))
                    DATA_1.commsInt(7) = DS_1.Tables(10).Rows(x).Item(("COMMS_4"))

                    DATA_1.expansionValue(0) = Convert.ToDecimal(DS_1.Tables(11).Rows(x).Item(("EXP_1")))
                    DATA_1.expansionValue(1) = Convert.ToDecimal(DS_1.Tables(11).Rows(x).Item(("EXP_2")))
                    DATA_1.expansionValue(2) = Convert.ToDecimal(DS_1.Tables(11).Rows(x).Item(("EXP_3")))
                    DATA_1.expansionValue(3) = Convert.ToDecimal(DS_1.Tables(11).Rows(x).Item(("EXP_4")))
                    DATA_1.expansionValue(4) = Convert.ToDecimal(DS_1.Tables(11).Rows(x).Item(("EXP_5")))
                    DATA_1.expansionValue(5) = Convert.ToDecimal(DS_1.Tables(11).Rows(x).Item(("EXP_6")))
                    DATA_1.expansionValue(6) = Convert.ToDecimal(DS_1.Tables(11).Rows(x).Item(("EXP_7")))
                    DATA_1.expansionValue(7) = Convert.ToDecimal(DS_1.Tables(11).Rows(x).Item(("EXP_8")))

                    DATA_1.expantionInt(0) = DS_1.Tables(12).Rows(x).Item(("EXPB_1"))
                    DATA_1.expantionInt(1) = DS_1.Tables(12).Rows(x).Item(("EXPB_2"))
                    DATA_1.expantionInt(2) = DS_1.Tables(12).Rows(x).Item(("EXPB_3"))
                    DATA_1.expantionInt(3) = DS_1.Tables(12).Rows(x).Item(("EXPB_4"))
                    DATA_1.expantionInt(4) = DS_1.Tables(12).Rows(x).Item(("EXPB_5"))
                    DATA_1.expantionInt(5) = DS_1.Tables(12).Rows(x).Item(("EXPB_6"))
                    DATA_1.expantionInt(6) = DS_1.Tables(12).Rows(x).Item(("EXPB_7"))
                    DATA_1.expantionInt(7) = DS_1.Tables(12).Rows(x).Item(("EXPB_8"))

                    ' Tables 13, 14 and 15 each carry a single NAME column, and the three are told
                    ' apart only by position.
                    DATA_1.unitsString = DS_1.Tables(13).Rows(x).Item(("NAME"))
                    DATA_1.tag_number = DS_1.Tables(14).Rows(x).Item(("NAME"))
                    DATA_1.inputString = DS_1.Tables(15).Rows(x).Item(("NAME"))

                    ' Columns are numbered from 1 but the array from 0. Index 1 reads column C1
                    ' into inputLin(0), and index 44 reads C44 into inputLin(43).
                    For index = 1 To 44
                        DATA_1.inputLin(index - 1) = DS_1.Tables(16).Rows(x).Item(("C" & index))
                    Next index


                    ' Slots 44 to 47 come from four separate one-column tables, so inputLin needs
                    ' at least 48 elements.
                    DATA_1.inputLin(44) = DS_1.Tables(17).Rows(x).Item(("VALUE"))
                    DATA_1.inputLin(45) = DS_1.Tables(18).Rows(x).Item(("VALUE"))
                    DATA_1.inputLin(46) = DS_1.Tables(19).Rows(x).Item(("VALUE"))
                    DATA_1.inputLin(47) = DS_1.Tables(20).Rows(x).Item(("VALUE"))

                    ' The second channel repeats the first channel's sequence with every table
                    ' index raised by 18. Table 3 becomes 21, 16 becomes 34 and 20 becomes 38. A
                    ' change to one channel's layout must be matched in the other.
                    DATA_2.inputValue(0) = Convert.ToDecimal(DS_1.Tables(21).Rows(x).Item(("SIGNAL_LOW")))
                    DATA_2.inputValue(1) = Convert.ToDecimal(DS_1.Tables(21).Rows(x).Item(("SIGNAL_HIGH")))
                    DATA_2.inputValue(2) = Convert.ToDecimal(DS_1.Tables(21).Rows(x).Item(("PROCESS_LOW")))
                    DATA_2.inputValue(3) = Convert.ToDecimal(DS_1.Tables(21).Rows(x).Item(("PROCESS_HIGH")))

                    DATA_2.inputInt(0) = DS_1.Tables(22).Rows(x).Item(("LIN_TYPE"))
                    DATA_2.inputInt(1) = DS_1.Tables(22).Rows(x).Item(("LIN_ORDER"))
                    DATA_2.inputInt(2) = DS_1.Tables(22).Rows(x).Item(("LIN_SEGMENTS"))
                    DATA_2.inputInt(3) = DS_1.Tables(22).Rows(x).Item(("LIN_INPUT_TYPE"))

                    DATA_2.outAnaValue(0) = Convert.ToDecimal(DS_1.Tables(23).Rows(x).Item(("PROCESS_LOW")))
                    DATA_2.outAnaValue(1) = Convert.ToDecimal(DS_1.Tables(23).Rows(x).Item(("PROCESS_HIGH")))
                    DATA_2.outAnaValue(2) = Convert.ToDecimal(DS_1.Tables(23).Rows(x).Item(("ERROR_SIGNAL")))
                    DATA_2.outAnaValue(3) = Convert.ToDecimal(DS_1.Tables(23).Rows(x).Item(("OFFSET")))
                    DATA_2.outAnaValue(4) = Convert.ToDecimal(DS_1.Tables(23).Rows(x).Item(("SIGNAL_LOW")))
                    DATA_2.outAnaValue(5) = Convert.ToDecimal(DS_1.Tables(23).Rows(x).Item(("SIGNAL_HIGH")))
                    DATA_2.outAnaValue(6) = Convert.ToDecimal(DS_1.Tables(23).Rows(x).Item(("SPARE_1")))
                    DATA_2.outAnaValue(7) = Convert.ToDecimal(DS_1.Tables(23).Rows(x).Item(("SPARE_2")))

                    DATA_2.outAnaInt(0) = DS_1.Tables(24).Rows(x).Item(("SIGNAL_TYPE"))
                    DATA_2.outAnaInt(1) = DS_1.Tables(24).Rows(x).Item(("SIGNAL_SOURCE"))
                    DATA_2.outAnaInt(2) = DS_1.Tables(24).Rows(x).Item(("FILTER_TC"))
                    DATA_2.outAnaInt(3) = DS_1.Tables(24).Rows(x).Item(("MATHS"))
                    DATA_2.outAnaInt(4) = DS_1.Tables(24).Rows(x).Item(("OUTPUT_RISE"))
                    DATA_2.outAnaInt(5) = DS_1.Tables(24).Rows(x).Item(("OUTPUT_FALL"))
                    DATA_2.outAnaInt(6) = DS_1.Tables(24).Rows(x).Item(("SPARE_1"))
                    DATA_2.outAnaInt(7) = DS_1.Tables(24).Rows(x).Item(("SPARE_2"))

                    DATA_2.outTripValue(0) = Convert.ToDecimal(DS_1.Tables(25).Rows(x).Item(("SETPOINT_A")))
                    DATA_2.outTripValue(1) = Convert.ToDecimal(DS_1.Tables(25).Rows(x).Item(("DEAD_BAND_A")))
                    DATA_2.outTripValue(2) = Convert.ToDecimal(DS_1.Tables(25).Rows(x).Item(("PROPORTION_BAND_A")))
                    DATA_2.outTripValue(3) = Convert.ToDecimal(DS_1.Tables(25).Rows(x).Item(("SPARE_1")))
                    DATA_2.outTripValue(4) = Convert.ToDecimal(DS_1.Tables(25).Rows(x).Item(("SETPOINT_B")))
                    DATA_2.outTripValue(5) = Convert.ToDecimal(DS_1.Tables(25).Rows(x).Item(("DEAD_BAND_B")))
                    DATA_2.outTripValue(6) = Convert.ToDecimal(DS_1.Tables(25).Rows(x).Item(("PROPORTION_BAND_B")))
                    DATA_2.outTripValue(7) = Convert.ToDecimal(DS_1.Tables(25).Rows(x).Item(("SPARE_2")))

                    DATA_2.outTripInt(0) = DS_1.Tables(26).Rows(x).Item(("TRIP_A_ACTION"))
                    DATA_2.outTripInt(1) = DS_1.Tables(26).Rows(x).Item(("TRIP_A_ON_DELAY"))
                    DATA_2.outTripInt(2) = DS_1.Tables(26).Rows(x).Item(("TRIP_A_OFF_DELAY"))
                    DATA_2.outTripInt(3) = DS_1.Tables(26).Rows(x).Item(("SPARE_1"))
                    DATA_2.outTripInt(4) = DS_1.Tables(26).Rows(x).Item(("TRIP_B_ACTION"))
                    DATA_2.outTripInt(5) = DS_1.Tables(26).Rows(x).Item(("TRIP_B_ON_DELAY"))
                    DATA_2.outTripInt(6) = DS_1.Tables(26).Rows(x).Item(("TRIP_B_OFF_DELAY"))
                    DATA_2.outTripInt(7) = DS_1.Tables(26).Rows(x).Item(("SPARE_2"))

                    DATA_2.mathValue(0) = DS_1.Tables(27).Rows(x).Item(("MATHS_1"))
                    DATA_2.mathValue(1) = DS_1.Tables(27).Rows(x).Item(("MATHS_2"))
                    DATA_2.mathValue(2) = DS_1.Tables(27).Rows(x).Item(("MATHS_3"))
                    DATA_2.mathValue(3) = DS_1.Tables(27).Rows(x).Item(("MATHS_4"))
                    DATA_2.mathValue(4) = DS_1.Tables(27).Rows(x).Item(("MATHS_5"))
                    DATA_2.mathValue(5) = DS_1.Tables(27).Rows(x).Item(("MATHS_6"))
                    DATA_2.mathValue(6) = DS_1.Tables(27).Rows(x).Item(("MATHS_7"))
                    DATA_2.mathValue(7) = DS_1.Tables(27).Rows(x).Item(("MATHS_8"))

                    DATA_2.commsInt(0) = DS_1.Tables(28).Rows(x).Item(("ADDRESS"))
                    DATA_2.commsInt(1) = DS_1.Tables(28).Rows(x).Item(("BAUD_RATE"))
                    DATA_2.commsInt(2) = DS_1.Tables(28).Rows(x).Item(("PARITY"))
                    DATA_2.commsInt(3) = DS_1.Tables(28).Rows(x).Item(("STOP_BIT"))
                    DATA_2.commsInt(4) = DS_1.Tables(28).Rows(x).Item(("COMMS_1"))
                    DATA_2.commsInt(5) = DS_1.Tables(28).Rows(x).Item(("COMMS_2"))
                    DATA_2.commsInt(6) = DS_1.Tables(28).Rows(x).Item(("COMMS_3"))
                    DATA_2.commsInt(7) = DS_1.Tables(28).Rows(x).Item(("COMMS_4"))

                    DATA_2.expansionValue(0) = Convert.ToDecimal(DS_1.Tables(29).Rows(x).Item(("EXP_1")))
                    DATA_2.expansionValue(1) = Convert.ToDecimal(DS_1.Tables(29).Rows(x).Item(("EXP_2")))
                    DATA_2.expansionValue(2) = Convert.ToDecimal(DS_1.Tables(29).Rows(x).Item(("EXP_3")))
                    DATA_2.expansionValue(3) = Convert.ToDecimal(DS_1.Tables(29).Rows(x).Item(("EXP_4")))
                    DATA_2.expansionValue(4) = Convert.ToDecimal(DS_1.Tables(29).Rows(x).Item(("EXP_5")))
                    DATA_2.expansionValue(5) = Convert.ToDecimal(DS_1.Tables(29).Rows(x).Item(("EXP_6")))
                    DATA_2.expansionValue(6) = Convert.ToDecimal(DS_1.Tables(29).Rows(x).Item(("EXP_7")))
                    DATA_2.expansionValue(7) = Convert.ToDecimal(DS_1.Tables(29).Rows(x).Item(("EXP_8")))

                    DATA_2.expantionInt(0) = DS_1.Tables(30).Rows(x).Item(("EXPB_1"))
                    DATA_2.expantionInt(1) = DS_1.Tables(30).Rows(x).Item(("EXPB_2"))
                    DATA_2.expantionInt(2) = DS_1.Tables(30).Rows(x).Item(("EXPB_3"))
                    DATA_2.expantionInt(3) = DS_1.Tables(30).Rows(x).Item(("EXPB_4"))
                    DATA_2.expantionInt(4) = DS_1.Tables(30).Rows(x).Item(("EXPB_5"))
                    DATA_2.expantionInt(5) = DS_1.Tables(30).Rows(x).Item(("EXPB_6"))
                    DATA_2.expantionInt(6) = DS_1.Tables(30).Rows(x).Item(("EXPB_7"))
                    DATA_2.expantionInt(7) = DS_1.Tables(30).Rows(x).Item(("EXPB_8"))

                    ' NAME strings for the second channel, at the first channel's positions plus
                    ' 18.
                    DATA_2.unitsString = DS_1.Tables(31).Rows(x).Item(("NAME"))
                    DATA_2.tag_number = DS_1.Tables(32).Rows(x).Item(("NAME"))
                    DATA_2.inputString = DS_1.Tables(33).Rows(x).Item(("NAME"))

                    ' Same column-to-slot shift as the first channel: C1 goes to inputLin(0) and
                    ' C44 to inputLin(43).
                    For index = 1 To 44
                        DATA_2.inputLin(index - 1) = DS_1.Tables(34).Rows(x).Item(("C" & index))
                    Next index

                    ' Tables 35 to 38 fill slots 44 to 47, matching tables 17 to 20 for the first
                    ' channel.
                    DATA_2.inputLin(44) = DS_1.Tables(35).Rows(x).Item(("VALUE"))
                    DATA_2.inputLin(45) = DS_1.Tables(36).Rows(x).Item(("VALUE"))
                    DATA_2.inputLin(46) = DS_1.Tables(37).Rows(x).Item(("VALUE"))
                    DATA_2.inputLin(47) = DS_1.Tables(38).Rows(x).Item(("VALUE"))

                Else
                    ' Shown once for each row of table 0 whose TYPE differs. That row copies
                    ' nothing, so earlier settings stay as they were.
                    MessageBox.Show("Incorrect  file for this model")
                End If

            Next
        End If

        ' Needed so a successful load does not fall through into err_ and report a failure.
        Exit Sub


err_:

        ' One message covers every failure, from a bad path to a missing column. Any fields
        ' assigned before the error keep their new values, and the rest keep their old ones.
        MessageBox.Show("Read failed, memory may be empty")
    End Sub

End Module
