' Writes the settings of two channels, held in DATA_1 and DATA_2, to an indented UTF-8 XML file,
' and supplies two key filters for text entry. Save_Xml first picks a path: either a fixed
' quick-save path built from the caller's name, or one chosen in Welcome's save dialog. It then
' streams a DataSet root holding a creation stamp, the path and the caller's name as MODEL,
' followed by the same run of sections for each channel in turn, read straight from that channel's
' arrays and strings. Each array slot maps to a fixed element, so the order of indices here is the
' file layout. Any runtime error during the save jumps to one handler that closes the writer and
' reports failure, while TrapKey and TrapKey_xml share no state with the saver and only classify a
' key code.
Imports System.IO
Imports System.Text
Imports System.Xml.XPath
Imports System.Math

Partial Module XML_file_Handler
    ''' <summary>
    ''' quick chooses between the silent path and the dialog, and filename_quick is used both as the
    ''' quick-save file name and, in both modes, as the text of MODEL/TYPE. The module-level
    ''' config_apppath is read to seed the dialog and is overwritten with the chosen path, so the
    ''' next dialog save opens where the last one ended. Nothing is returned; failure shows only as
    ''' a message box.
    ''' </summary>
    Public Sub Save_Xml(ByVal quick As Boolean, ByVal filename_quick As String)

        ' From here on, any runtime error jumps to save_error instead of reaching the caller. That
        ' includes an array slot that does not exist, a failed directory creation or a value that
        ' will not convert.
        On Error GoTo save_error


        ' Only the quick path uses this object; its folder lookup becomes the root of the
        ' quick-save location.
        Dim Common_app_data As New specialfolder ' used if saving to a folder  
        ' Captured once on entry, so the stamp written under DATE reflects when the save was
        ' requested, even if the dialog stays open for a while.
        Dim dateandtime As Date = Date.Now

        'get the file name 

        Dim filename As String = "default"

        ' A quick save with filename_quick "abc" lands at the common application-data folder, then
        ' the supplier name, then USB Speed Link Data\USB_Link\quick\abc.xml. This routine does no
        ' filtering of filename_quick, so whatever characters it holds go straight into the path.
        If quick Then

            ' Quick saves show no dialog and replace any file with the same name.
            filename = Common_app_data.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
        Else
            ' save to any folder of your choice 
            With Welcome.SaveFileDialog
                .Title = "Save File"
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                ' The last saved path is offered as the starting file name, and RestoreDirectory
                ' puts the process's current directory back once the dialog closes.
                .FileName = config_apppath
                .FilterIndex = 2
                .RestoreDirectory = True
            End With

            ' Only OK proceeds, and the chosen path is then kept both for this save and in
            ' config_apppath for the next one.
            If Welcome.SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                filename = Welcome.SaveFileDialog.FileName
                config_apppath = Welcome.SaveFileDialog.FileName
            Else
                ' Cancelling writes nothing and leaves any existing file and config_apppath
                ' untouched.
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If


        End If


        'Create a new file, overwriting the old if it exists
        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(filename))
        ' The folder is created just above, which matters for the first quick save, when the quick
        ' folder may not yet exist. The writer then creates the file or truncates an existing one
        ' of the same name, so nothing from an earlier save is merged in.
        Dim writer As New System.Xml.XmlTextWriter(filename, System.Text.Encoding.UTF8)


        ' open the file 
        writer.WriteStartDocument(True)
        ' WriteStartDocument(True) has already emitted the declaration with standalone set to yes.
        ' The formatting set now still governs every element that follows, nested two spaces per
        ' level.
        writer.Formatting = System.Xml.Formatting.Indented
        writer.Indentation = 2

        'begin file

        With writer

            ' Root of the whole file, closed near the end just before WriteEndDocument; every
            ' section below is a direct child of it. Leaf names such as SIGNAL_LOW, SPARE_1 and
            ' NAME repeat across sections, so a reader has to locate a value by its parent
            ' section, not by leaf name alone.
            .WriteStartElement("DataSet")

            .WriteStartElement("DATE")
            .WriteStartElement("FILE_CREATED")
            ' The Date is turned into text by the language's implicit conversion, which follows
            ' the current culture, so the stamp's format varies with the machine's regional
            ' settings.
            .WriteString(dateandtime)

            .WriteEndElement() ' file_created
            .WriteEndElement() ' date

            .WriteStartElement("FILE")
            .WriteStartElement("NAME")

            ' Stores the full path actually written: the built quick path for a quick save, or the
            ' user's choice for a dialog save.
            .WriteString(filename)

            .WriteEndElement() ' name
            .WriteEndElement() ' file 

            .WriteStartElement("MODEL")
            .WriteStartElement("TYPE")
            ' MODEL/TYPE gets the caller's filename_quick text in both modes, not the name of the
            ' file written.
            .WriteString(filename_quick)

            .WriteEndElement() ' type
            .WriteEndElement() ' model



            ' input 1 values  
            .WriteStartElement("INPUT_1_VALUES")
            ' From here to the cold-junction values, fixed array slots map to fixed element names.
            ' Moving an index or an element changes the file layout for whatever reads it back.
            .WriteStartElement("SIGNAL_LOW")
            ' WriteValue formats the number in XML's culture-independent form.
            .WriteValue(DATA_1.inputValue(0))
            .WriteEndElement() ' signal_low
            .WriteStartElement("SIGNAL_HIGH")
            .WriteValue(DATA_1.inputValue(1))
            .WriteEndElement() ' signal_high
            .WriteStartElement("PROCESS_LOW")
            ' Unlike the two signal limits, both process limits go through WriteString. They are
            ' therefore converted to text by the language's implicit conversion using the current
            ' culture, not by WriteValue's XML number format, and a reader has to accept that text
            ' form.
            .WriteString(DATA_1.inputValue(2))
            .WriteEndElement() ' process_low
            .WriteStartElement("PROCESS_HIGH")
            .WriteString(DATA_1.inputValue(3))
            .WriteEndElement() ' process_high
            .WriteEndElement() ' input_1_values


            'input 1  bytes 
            .WriteStartElement("INPUT_1_BYTES")
            ' The four entries of inputInt go into INPUT_1_BYTES in slot order 0 to 3, so that
            ' array needs at least four entries.
            .WriteStartElement("LIN_TYPE")
            .WriteValue(DATA_1.inputInt(0))
            .WriteEndElement() ' lin_type
            .WriteStartElement("LIN_ORDER")
            .WriteValue(DATA_1.inputInt(1))
            .WriteEndElement() ' lin_order
            .WriteStartElement("LIN_SEGMENTS")
            .WriteValue(DATA_1.inputInt(2))
            .WriteEndElement() ' lin_segments
            .WriteStartElement("LIN_INPUT_TYPE")
            .WriteValue(DATA_1.inputInt(3))
            .WriteEndElement() ' lin_input_type
            .WriteEndElement() ' input_1_bytes


            ' output 1 analog values 
            .WriteStartElement("OUTPUT_1_VALUES")
            ' outAnaValue is read over slots 0 to 7, so it needs at least eight entries or the
            ' index error jumps to save_error. The same eight-slot rule holds for outAnaInt,
            ' outTripValue, outTripInt, mathValue, commsInt, expansionValue and expantionInt
            ' below.
            .WriteStartElement("PROCESS_LOW")
            .WriteValue(DATA_1.outAnaValue(0))
            .WriteEndElement() ' process_low
            .WriteStartElement("PROCESS_HIGH")
            .WriteValue(DATA_1.outAnaValue(1))
            .WriteEndElement() ' process_high
            .WriteStartElement("ERROR_SIGNAL")
            .WriteValue(DATA_1.outAnaValue(2))
            .WriteEndElement() ' error_signal
            .WriteStartElement("OFFSET")
            .WriteValue(DATA_1.outAnaValue(3))
            .WriteEndElement() ' offset
            .WriteStartElement("SIGNAL_LOW")
            .WriteValue(DATA_1.outAnaValue(4))
            .WriteEndElement() ' signal_low
            .WriteStartElement("SIGNAL_HIGH")
            .WriteValue(DATA_1.outAnaValue(5))
            .WriteEndElement() ' signal_high
            .WriteStartElement("SPARE_1")
            .WriteValue(DATA_1.outAnaValue(6))
            .WriteEndElement() 'spare 1
            .WriteStartElement("SPARE_2")
            .WriteValue(DATA_1.outAnaValue(7))
            .WriteEndElement() ' spare 2
            .WriteEndElement() ' output_1_values


            'output 1 analog bytes 
            .WriteStartElement("OUTPUT_1_BYTES")
            ' outAnaInt slots 0 to 5 carry named settings, and slots 6 and 7 are still written, as
            ' SPARE_1 and SPARE_2.
            .WriteStartElement("SIGNAL_TYPE")
            .WriteValue(DATA_1.outAnaInt(0))
            .WriteEndElement() ' signal_type
            .WriteStartElement("SIGNAL_SOURCE")
            .WriteValue(DATA_1.outAnaInt(1))
            .WriteEndElement() ' signal_source
            .WriteStartElement("FILTER_TC")
            .WriteValue(DATA_1.outAnaInt(2))
            .WriteEndElement() ' filter_tc
            .WriteStartElement("MATHS")
            .WriteValue(DATA_1.outAnaInt(3))
            .WriteEndElement() ' maths
            .WriteStartElement("OUTPUT_RISE")
            .WriteValue(DATA_1.outAnaInt(4))
            .WriteEndElement() ' output_rise
            .WriteStartElement("OUTPUT_FALL")
            .WriteValue(DATA_1.outAnaInt(5))
            .WriteEndElement() ' output_fall
            .WriteStartElement("SPARE_1")
            .WriteValue(DATA_1.outAnaInt(6))
            .WriteEndElement() ' spare_1
            .WriteStartElement("SPARE_2")
            .WriteValue(DATA_1.outAnaInt(7))
            .WriteEndElement() ' spare_2
            .WriteEndElement() ' output_1_bytes


            'trip outputs 1 values 

            .WriteStartElement("TRIP_1_VALUES")
            ' Slots 0 to 2 describe trip A and slots 4 to 6 trip B, with slots 3 and 7 written as
            ' SPARE_1 and SPARE_2.
            .WriteStartElement("SETPOINT_A")
            .WriteValue(DATA_1.outTripValue(0))
            .WriteEndElement() ' setpoint_a
            .WriteStartElement("DEAD_BAND_A")
            .WriteValue(DATA_1.outTripValue(1))
            .WriteEndElement() ' dead_band_a
            .WriteStartElement("PROPORTION_BAND_A")
            .WriteValue(DATA_1.outTripValue(2))
            .WriteEndElement() 'proportion_band_a
            .WriteStartElement("SPARE_1")
            .WriteValue(DATA_1.outTripValue(3))
            .WriteEndElement() 'spare_1
            .WriteStartElement("SETPOINT_B")
            .WriteValue(DATA_1.outTripValue(4))
            .WriteEndElement() 'setpoint_b
            .WriteStartElement("DEAD_BAND_B")
            .WriteValue(DATA_1.outTripValue(5))
            .WriteEndElement() ' dead_band_b
            .WriteStartElement("PROPORTION_BAND_B")
            .WriteValue(DATA_1.outTripValue(6))
            .WriteEndElement() 'proportion_band_b
            .WriteStartElement("SPARE_2")
            .WriteValue(DATA_1.outTripValue(7))
            .WriteEndElement() ' spare_2
            .WriteEndElement() ' trip_1_values



            'trip outputs 1 bytes 

            .WriteStartElement("TRIP_1_BYTES")
            ' Slot order matches TRIP_1_VALUES: 0 to 2 for trip A, 3 spare, 4 to 6 for trip B, 7
            ' spare.
            .WriteStartElement("TRIP_A_ACTION")
            .WriteValue(DATA_1.outTripInt(0))
            .WriteEndElement() ' trip_a_action
            .WriteStartElement("TRIP_A_ON_DELAY")
            .WriteValue(DATA_1.outTripInt(1))
            .WriteEndElement() ' trip_a_on_delay
            .WriteStartElement("TRIP_A_OFF_DELAY")
            .WriteValue(DATA_1.outTripInt(2))
            .WriteEndElement() ' trip_a_off_delay
            .WriteStartElement("SPARE_1")
            .WriteValue(DATA_1.outTripInt(3))
            .WriteEndElement() ' spare_1
            .WriteStartElement("TRIP_B_ACTION")
            .WriteValue(DATA_1.outTripInt(4))
            .WriteEndElement() ' trip_b_action
            .WriteStartElement("TRIP_B_ON_DELAY")
            .WriteValue(DATA_1.outTripInt(5))
            .WriteEndElement() ' trip_b_on_delay
            .WriteStartElement("TRIP_B_OFF_DELAY")
            .WriteValue(DATA_1.outTripInt(6))
            .WriteEndElement() ' trip_b_off_delay
            .WriteStartElement("SPARE_2")
            .WriteValue(DATA_1.outTripInt(7))
            .WriteEndElement() ' spare_2
            .WriteEndElement() ' trip_1_bytes



            ' maths 1 values 
            .WriteStartElement("MATHS_1_VALUES")
            ' Each mathValue slot n is written as MATHS_(n+1), so slot 0 becomes MATHS_1 and slot
            ' 7 becomes MATHS_8.
            .WriteStartElement("MATHS_1")
            .WriteValue(DATA_1.mathValue(0))
            .WriteEndElement() ' maths_1
            .WriteStartElement("MATHS_2")
            .WriteValue(DATA_1.mathValue(1))
            .WriteEndElement() ' maths_2
            .WriteStartElement("MATHS_3")
            .WriteValue(DATA_1.mathValue(2))
            .WriteEndElement() ' maths_3 
            .WriteStartElement("MATHS_4")
            .WriteValue(DATA_1.mathValue(3))
            .WriteEndElement() ' maths_4 
            .WriteStartElement("MATHS_5")
            .WriteValue(DATA_1.mathValue(4))
            .WriteEndElement() ' maths_5
            .WriteStartElement("MATHS_6")
            .WriteValue(DATA_1.mathValue(5))
            .WriteEndElement() ' maths_6
            .WriteStartElement("MATHS_7")
            .WriteValue(DATA_1.mathValue(6))
            .WriteEndElement() ' maths_7
            .WriteStartElement("MATHS_8")
            .WriteValue(DATA_1.mathValue(7))
            .WriteEndElement() ' maths_8
            .WriteEndElement() ' maths_1_values 


            ' comms 1 bytes  

            .WriteStartElement("COMMS_1_BYTES")
            ' Slots 0 to 3 have named elements, while slots 4 to 7 become COMMS_1 to COMMS_4 under
            ' COMMS_1_BYTES.
            .WriteStartElement("ADDRESS")
            .WriteValue(DATA_1.commsInt(0))
            .WriteEndElement() ' address
            .WriteStartElement("BAUD_RATE")
            .WriteValue(DATA_1.commsInt(1))
            .WriteEndElement() ' baud_rate
            .WriteStartElement("PARITY")
            .WriteValue(DATA_1.commsInt(2))
            .WriteEndElement() ' parity
            .WriteStartElement("STOP_BIT")
            .WriteValue(DATA_1.commsInt(3))
            .WriteEndElement() ' stop_bit
            .WriteStartElement("COMMS_1")
            .WriteValue(DATA_1.commsInt(4))
            .WriteEndElement() ' comms_1
            .WriteStartElement("COMMS_2")
            .WriteValue(DATA_1.commsInt(5))
            .WriteEndElement() ' comms_2
            .WriteStartElement("COMMS_3")
            .WriteValue(DATA_1.commsInt(6))
            .WriteEndElement() ' comms_3
            .WriteStartElement("COMMS_4")
            .WriteValue(DATA_1.commsInt(7))
            .WriteEndElement() ' comms_4
            .WriteEndElement() ' comms_1_bytes


            'expansion module 1 values 
            .WriteStartElement("EXPANSION_1_VALUES")
            ' expansionValue slot n becomes EXP_(n+1).
            .WriteStartElement("EXP_1")
            .WriteValue(DATA_1.expansionValue(0))
            .WriteEndElement() 'exp_1
            .WriteStartElement("EXP_2")
            .WriteValue(DATA_1.expansionValue(1))
            .WriteEndElement() 'exp_2
            .WriteStartElement("EXP_3")
            .WriteValue(DATA_1.expansionValue(2))
            .WriteEndElement() 'exp_3
            .WriteStartElement("EXP_4")
            .WriteValue(DATA_1.expansionValue(3))
            .WriteEndElement() 'exp_4
            .WriteStartElement("EXP_5")
            .WriteValue(DATA_1.expansionValue(4))
            .WriteEndElement() 'exp_5
            .WriteStartElement("EXP_6")
            .WriteValue(DATA_1.expansionValue(5))
            .WriteEndElement() 'exp_6
            .WriteStartElement("EXP_7")
            .WriteValue(DATA_1.expansionValue(6))
            .WriteEndElement() 'exp_7
            .WriteStartElement("EXP_8")
            .WriteValue(DATA_1.expansionValue(7))
            .WriteEndElement() 'exp_8
            .WriteEndElement() ' expansion_1_values


            'expansion module 1 bytes 
            .WriteStartElement("EXPANSION_1_BYTES")
            ' expantionInt slot n becomes EXPB_(n+1), keeping the byte elements distinct from the
            ' EXP_ names used for expansionValue above.
            .WriteStartElement("EXPB_1")
            .WriteValue(DATA_1.expantionInt(0))
            .WriteEndElement() 'expb_1
            .WriteStartElement("EXPB_2")
            .WriteValue(DATA_1.expantionInt(1))
            .WriteEndElement() 'expb_2
            .WriteStartElement("EXPB_3")
            .WriteValue(DATA_1.expantionInt(2))
            .WriteEndElement() 'expb_3
            .WriteStartElement("EXPB_4")
            .WriteValue(DATA_1.expantionInt(3))
            .WriteEndElement() 'expb_4
            .WriteStartElement("EXPB_5")
            .WriteValue(DATA_1.expantionInt(4))
            .WriteEndElement() 'expb_5
            .WriteStartElement("EXPB_6")
            .WriteValue(DATA_1.expantionInt(5))
            .WriteEndElement() 'expb_6
            .WriteStartElement("EXPB_7")
            .WriteValue(DATA_1.expantionInt(6))
            .WriteEndElement() 'expb_7
            .WriteStartElement("EXPB_8")
            .WriteValue(DATA_1.expantionInt(7))
            .WriteEndElement() 'expb_8
            .WriteEndElement() ' expansion_1_bytes


            ' units 1 string 
            .WriteStartElement("UNITS_1")
            .WriteStartElement("NAME")
            ' WriteString escapes characters such as < and & itself, so free text in the units,
            ' tag and title strings is stored as text and cannot open or close elements.
            .WriteString(DATA_1.unitsString)
            .WriteEndElement() ' name units_1
            .WriteEndElement() 'units_1


            ' tag 1 string
            .WriteStartElement("TAG_1")
            ' tag_number and inputString go out as text under TAG_1 and TITLE_1, each inside its
            ' own NAME child like the units string.
            .WriteStartElement("NAME")
            .WriteString(DATA_1.tag_number)
            .WriteEndElement() ' name tag_1
            .WriteEndElement() 'tag_1


            ' title 1 string
            .WriteStartElement("TITLE_1")
            .WriteStartElement("NAME")
            .WriteString(DATA_1.inputString)
            .WriteEndElement() ' name title_1
            .WriteEndElement() 'title_1


            ' input 1 coefficients
            .WriteStartElement("COEFFICIENTS_1")
            ' cnt is declared once here and reused by the channel 2 loop; Byte covers the range 0
            ' to 43.
            Dim cnt As Byte
            ' Writes the 44 linearisation coefficients in reverse. cnt 0 gives index 44 and reads
            ' inputLin(43) into C44, and cnt 43 gives index 1 and reads inputLin(0) into C1, so
            ' C44 comes first in the file and C1 last.
            For cnt = 0 To 43

                ' index is a Decimal, so "C" & index builds a tag such as C44, and index - 1 is
                ' converted back to an integer subscript for inputLin.
                Dim index As Decimal = 44 - cnt
                ' Copying into a Decimal makes WriteValue write a decimal number. A slot value
                ' that Decimal cannot represent raises an error and ends the save through
                ' save_error.
                Dim incvalue As Decimal = DATA_1.inputLin(index - 1) ' array count starts from 0, index from 1 
                .WriteStartElement("C" & index)
                .WriteValue(incvalue)
                .WriteEndElement()

            Next ' cnt 
            ' Closes COEFFICIENTS_1 after exactly 44 children, C44 down to C1.
            .WriteEndElement() ' coefficients_1

            ' input 1 CJ 
            .WriteStartElement("CJ_A_1")
            .WriteStartElement("VALUE")
            ' Slots 44 to 47 of inputLin follow the 44 coefficients and are written as CJ_A_1 to
            ' CJ_D_1, each wrapped in a VALUE child, so inputLin has to hold at least 48 entries.
            .WriteValue(DATA_1.inputLin(44))
            .WriteEndElement() ' value
            .WriteEndElement() ' cj_a_1

            .WriteStartElement("CJ_B_1")
            .WriteStartElement("VALUE")
            .WriteValue(DATA_1.inputLin(45))
            .WriteEndElement() ' value
            .WriteEndElement() ' cj_b_1

            .WriteStartElement("CJ_C_1")
            .WriteStartElement("VALUE")
            .WriteValue(DATA_1.inputLin(46))
            .WriteEndElement() ' value
            .WriteEndElement() ' cj_c_1

            .WriteStartElement("CJ_D_1")
            .WriteStartElement("VALUE")
            .WriteValue(DATA_1.inputLin(47))
            .WriteEndElement() ' value
            .WriteEndElement() ' cj_d_1

            ' *****************************************

            ' input 2 values  
            .WriteStartElement("INPUT_2_VALUES")
            ' Channel 2 repeats every channel 1 section in the same order and with the same leaf
            ' names, reading DATA_2 and using _2 in the section names. A layout change made to one
            ' channel has to be mirrored here to keep the two halves matched.
            .WriteStartElement("SIGNAL_LOW")
            .WriteValue(DATA_2.inputValue(0))
            .WriteEndElement() ' signal_low
            .WriteStartElement("SIGNAL_HIGH")
            .WriteValue(DATA_2.inputValue(1))
            .WriteEndElement() ' signal_high
            .WriteStartElement("PROCESS_LOW")
            ' As for channel 1, the process limits go through WriteString and the
            ' culture-dependent implicit text conversion.
            .WriteString(DATA_2.inputValue(2))
            .WriteEndElement() ' process_low
            .WriteStartElement("PROCESS_HIGH")
            .WriteString(DATA_2.inputValue(3))
            .WriteEndElement() ' process_high
            .WriteEndElement() ' input_2_values


            'input 2  bytes 
            .WriteStartElement("INPUT_2_BYTES")
            .WriteStartElement("LIN_TYPE")
            .WriteValue(DATA_2.inputInt(0))
            .WriteEndElement() ' lin_type
            .WriteStartElement("LIN_ORDER")
            .WriteValue(DATA_2.inputInt(1))
            .WriteEndElement() ' lin_order
            .WriteStartElement("LIN_SEGMENTS")
            .WriteValue(DATA_2.inputInt(2))
            .WriteEndElement() ' lin_segments
            .WriteStartElement("LIN_INPUT_TYPE")
            .WriteValue(DATA_2.inputInt(3))
            .WriteEndElement() ' lin_input_type
            .WriteEndElement() ' input_2_bytes


            ' output 2 analog values 
            .WriteStartElement("OUTPUT_2_VALUES")
            .WriteStartElement("PROCESS_LOW")
            .WriteValue(DATA_2.outAnaValue(0))
            .WriteEndElement() ' process_low
            .WriteStartElement("PROCESS_HIGH")
            .WriteValue(DATA_2.outAnaValue(1))
            .WriteEndElement() ' process_high
            .WriteStartElement("ERROR_SIGNAL")
            .WriteValue(DATA_2.outAnaValue(2))
            .WriteEndElement() ' error_signal
            .WriteStartElement("OFFSET")
            .WriteValue(DATA_2.outAnaValue(3))
            .WriteEndElement() ' offset
            .WriteStartElement("SIGNAL_LOW")
            .WriteValue(DATA_2.outAnaValue(4))
            .WriteEndElement() ' signal_low
            .WriteStartElement("SIGNAL_HIGH")
            .WriteValue(DATA_2.outAnaValue(5))
            .WriteEndElement() ' signal_high
            .WriteStartElement("SPARE_1")
            .WriteValue(DATA_2.outAnaValue(6))
            .WriteEndElement() 'spare_1
            .WriteStartElement("SPARE_2")
            .WriteValue(DATA_2.outAnaValue(7))
            .WriteEndElement() 'spare_2
            .WriteEndElement() ' output_2_values


            'output 2 analog bytes 
            .WriteStartElement("OUTPUT_2_BYTES")
            .WriteStartElement("SIGNAL_TYPE")
            .WriteValue(DATA_2.outAnaInt(0))
            .WriteEndElement() ' signal_type
            .WriteStartElement("SIGNAL_SOURCE")
            .WriteValue(DATA_2.outAnaInt(1))
            .WriteEndElement() ' signal_source
            .WriteStartElement("FILTER_TC")
            .WriteValue(DATA_2.outAnaInt(2))
            .WriteEndElement() ' filter_tc
            .WriteStartElement("MATHS")
            .WriteValue(DATA_2.outAnaInt(3))
            .WriteEndElement() ' maths
            .WriteStartElement("OUTPUT_RISE")
            .WriteValue(DATA_2.outAnaInt(4))
            .WriteEndElement() ' output_rise
            .WriteStartElement("OUTPUT_FALL")
            .WriteValue(DATA_2.outAnaInt(5))
            .WriteEndElement() ' output_fall
            .WriteStartElement("SPARE_1")
            .WriteValue(DATA_2.outAnaInt(6))
            .WriteEndElement() ' spare_1
            .WriteStartElement("SPARE_2")
            .WriteValue(DATA_2.outAnaInt(7))
            .WriteEndElement() ' spare_2
            .WriteEndElement() ' output_2_bytes


            'trip outputs 2 values 

            .WriteStartElement("TRIP_2_VALUES")
            .WriteStartElement("SETPOINT_A")
            .WriteValue(DATA_2.outTripValue(0))
            .WriteEndElement() ' setpoint_a
            .WriteStartElement("DEAD_BAND_A")
            .WriteValue(DATA_2.outTripValue(1))
            .WriteEndElement() ' dead_band_a
            .WriteStartElement("PROPORTION_BAND_A")
            .WriteValue(DATA_2.outTripValue(2))
            .WriteEndElement() 'proportion_band_a
            .WriteStartElement("SPARE_1")
            .WriteValue(DATA_2.outTripValue(3))
            .WriteEndElement() 'spare_1
            .WriteStartElement("SETPOINT_B")
            .WriteValue(DATA_2.outTripValue(4))
            .WriteEndElement() 'setpoint_b
            .WriteStartElement("DEAD_BAND_B")
            .WriteValue(DATA_2.outTripValue(5))
            .WriteEndElement() ' dead_band_b
            .WriteStartElement("PROPORTION_BAND_B")
            .WriteValue(DATA_2.outTripValue(6))
            .WriteEndElement() 'proportion_band_b
            .WriteStartElement("SPARE_2")
            .WriteValue(DATA_2.outTripValue(7))
            .WriteEndElement() ' spare_2
            .WriteEndElement() ' trip_2_values



            'trip outputs 2 bytes 

            .WriteStartElement("TRIP_2_BYTES")
            .WriteStartElement("TRIP_A_ACTION")
            .WriteValue(DATA_2.outTripInt(0))
            .WriteEndElement() ' trip_a_action
            .WriteStartElement("TRIP_A_ON_DELAY")
            .WriteValue(DATA_2.outTripInt(1))
            .WriteEndElement() ' trip_a_on_delay
            .WriteStartElement("TRIP_A_OFF_DELAY")
            .WriteValue(DATA_2.outTripInt(2))
            .WriteEndElement() ' trip_a_off_delay
            .WriteStartElement("SPARE_1")
            .WriteValue(DATA_2.outTripInt(3))
            .WriteEndElement() ' spare_1
            .WriteStartElement("TRIP_B_ACTION")
            .WriteValue(DATA_2.outTripInt(4))
            .WriteEndElement() ' trip_b_action
            .WriteStartElement("TRIP_B_ON_DELAY")
            .WriteValue(DATA_2.outTripInt(5))
            .WriteEndElement() ' trip_b_on_delay
            .WriteStartElement("TRIP_B_OFF_DELAY")
            .WriteValue(DATA_2.outTripInt(6))
            .WriteEndElement() ' trip_b_off_delay
            .WriteStartElement("SPARE_2")
            .WriteValue(DATA_2.outTripInt(7))
            .WriteEndElement() ' spare_2
            .WriteEndElement() ' trip_2_bytes



            ' maths 2 values 
            .WriteStartElement("MATHS_2_VALUES")
            .WriteStartElement("MATHS_1")
            .WriteValue(DATA_2.mathValue(0))
            .WriteEndElement() ' maths_1
            .WriteStartElement("MATHS_2")
            .WriteValue(DATA_2.mathValue(1))
            .WriteEndElement() ' maths_2
            .WriteStartElement("MATHS_3")
            .WriteValue(DATA_2.mathValue(2))
            .WriteEndElement() ' maths_3 
            .WriteStartElement("MATHS_4")
            .WriteValue(DATA_2.mathValue(3))
            .WriteEndElement() ' maths_4 
            .WriteStartElement("MATHS_5")
            .WriteValue(DATA_2.mathValue(4))
            .WriteEndElement() ' maths_5
            .WriteStartElement("MATHS_6")
            .WriteValue(DATA_2.mathValue(5))
            .WriteEndElement() ' maths_6
            .WriteStartElement("MATHS_7")
            .WriteValue(DATA_2.mathValue(6))
            .WriteEndElement() ' maths_7
            .WriteStartElement("MATHS_8")
            .WriteValue(DATA_2.mathValue(7))
            .WriteEndElement() ' maths_8
            .WriteEndElement() ' maths_2_values 


            ' comms 2 bytes  

            .WriteStartElement("COMMS_2_BYTES")
            .WriteStartElement("ADDRESS")
            .WriteValue(DATA_2.commsInt(0))
            .WriteEndElement() ' address
            .WriteStartElement("BAUD_RATE")
            .WriteValue(DATA_2.commsInt(1))
            .WriteEndElement() ' baud_rate
            .WriteStartElement("PARITY")
            .WriteValue(DATA_2.commsInt(2))
            .WriteEndElement() ' parity
            .WriteStartElement("STOP_BIT")
            .WriteValue(DATA_2.commsInt(3))
            .WriteEndElement() ' stop_bit
            .WriteStartElement("COMMS_1")
            .WriteValue(DATA_2.commsInt(4))
            .WriteEndElement() ' comms_1
            .WriteStartElement("COMMS_2")
            .WriteValue(DATA_2.commsInt(5))
            .WriteEndElement() ' comms_2
            .WriteStartElement("COMMS_3")
            .WriteValue(DATA_2.commsInt(6))
            .WriteEndElement() ' comms_3
            .WriteStartElement("COMMS_4")
            .WriteValue(DATA_2.commsInt(7))
            .WriteEndElement() ' comms_4
            .WriteEndElement() ' comms_2_bytes


            'expansion module 2 values 
            .WriteStartElement("EXPANSION_2_VALUES")
            .WriteStartElement("EXP_1")
            .WriteValue(DATA_2.expansionValue(0))
            .WriteEndElement() 'exp_1
            .WriteStartElement("EXP_2")
            .WriteValue(DATA_2.expansionValue(1))
            .WriteEndElement() 'exp_2
            .WriteStartElement("EXP_3")
            .WriteValue(DATA_2.expansionValue(2))
            .WriteEndElement() 'exp_3
            .WriteStartElement("EXP_4")
            .WriteValue(DATA_2.expansionValue(3))
            .WriteEndElement() 'exp_4
            .WriteStartElement("EXP_5")
            .WriteValue(DATA_2.expansionValue(4))
            .WriteEndElement() 'exp_5
            .WriteStartElement("EXP_6")
            .WriteValue(DATA_2.expansionValue(5))
            .WriteEndElement() 'exp_6
            .WriteStartElement("EXP_7")
            .WriteValue(DATA_2.expansionValue(6))
            .WriteEndElement() 'exp_7
            .WriteStartElement("EXP_8")
            .WriteValue(DATA_2.expansionValue(7))
            .WriteEndElement() 'exp_8
            .WriteEndElement() ' expansion_2_values


            'expansion module 2 bytes 
            .WriteStartElement("EXPANSION_2_BYTES")
            .WriteStartElement("EXPB_1")
            .WriteValue(DATA_2.expantionInt(0))
            .WriteEndElement() 'expb_1
            .WriteStartElement("EXPB_2")
            .WriteValue(DATA_2.expantionInt(1))
            .WriteEndElement() 'expb_2
            .WriteStartElement("EXPB_3")
            .WriteValue(DATA_2.expantionInt(2))
            .WriteEndElement() 'expb_3
            .WriteStartElement("EXPB_4")
            .WriteValue(DATA_2.expantionInt(3))
            .WriteEndElement() 'expb_4
            .WriteStartElement("EXPB_5")
            .WriteValue(DATA_2.expantionInt(4))
            .WriteEndElement() 'expb_5
            .WriteStartElement("EXPB_6")
            .WriteValue(DATA_2.expantionInt(5))
            .WriteEndElement() 'expb_6
            .WriteStartElement("EXPB_7")
            .WriteValue(DATA_2.expantionInt(6))
            .WriteEndElement() 'expb_7
            .WriteStartElement("EXPB_8")
            .WriteValue(DATA_2.expantionInt(7))
            .WriteEndElement() 'expb_8
            .WriteEndElement() ' expansion_2_bytes


            ' units 2 string 
            .WriteStartElement("UNITS_2")
            .WriteStartElement("NAME")
            .WriteString(DATA_2.unitsString)
            .WriteEndElement() ' name units_2
            .WriteEndElement() 'units_2


            ' tag 2 string
            .WriteStartElement("TAG_2")
            .WriteStartElement("NAME")
            .WriteString(DATA_2.tag_number)
            .WriteEndElement() ' name tag_2
            .WriteEndElement() 'tag_2


            ' title 2 string
            .WriteStartElement("TITLE_2")
            .WriteStartElement("NAME")
            .WriteString(DATA_2.inputString)
            .WriteEndElement() ' name title_2
            .WriteEndElement() 'title_2


            ' input 2 coefficients
            .WriteStartElement("COEFFICIENTS_2")
            ' Reuses cnt from the channel 1 loop; For resets it to 0, so its earlier final value
            ' does not carry over.
            For cnt = 0 To 43

                ' Same reverse mapping as channel 1: index runs from 44 down to 1, and element
                ' C(index) takes inputLin(index - 1).
                Dim index As Decimal = 44 - cnt ' to adjust array 
                Dim incvalue As Decimal = DATA_2.inputLin(index - 1) ' array count starts from 0, index from 1 
                .WriteStartElement("C" & index)
                .WriteValue(incvalue)
                .WriteEndElement()

            Next ' cnt 
            .WriteEndElement() ' coefficients_2

            ' input 2 CJ 
            .WriteStartElement("CJ_A_2")
            .WriteStartElement("VALUE")
            ' Cold-junction values come from slots 44 to 47 of DATA_2.inputLin, so this array also
            ' needs at least 48 entries.
            .WriteValue(DATA_2.inputLin(44))
            .WriteEndElement() ' value
            .WriteEndElement() ' cj_a_2

            .WriteStartElement("CJ_B_2")
            .WriteStartElement("VALUE")
            .WriteValue(DATA_2.inputLin(45))
            .WriteEndElement() ' value
            .WriteEndElement() ' cj_b_2

            .WriteStartElement("CJ_C_2")
            .WriteStartElement("VALUE")
            .WriteValue(DATA_2.inputLin(46))
            .WriteEndElement() ' value
            .WriteEndElement() ' cj_c_2

            .WriteStartElement("CJ_D_2")
            .WriteStartElement("VALUE")
            .WriteValue(DATA_2.inputLin(47))
            .WriteEndElement() ' value
            .WriteEndElement() ' cj_d_2

            ' close the root element  
            .WriteEndElement()

            ' close document
            .WriteEndDocument()

            ' close the writer 
            .Close()


        End With
        ' all done 
        Exit Sub

' Reached only through On Error GoTo, by any runtime error in the save. A file the writer had
' already created stays on disk holding whatever had been written before the failure.
save_error:
        ' writer is still Nothing if the failure came before it was built, for example from the
        ' directory step, so the check avoids calling Close on a missing writer.
        If writer IsNot Nothing Then writer.Close()
        ' The message carries no error detail, and the routine then returns normally, so the
        ' caller sees no exception and cannot tell failure from success except by this box.
        MessageBox.Show("Save did not work")
        Exit Sub

    End Sub

    ''' <summary>
    ''' KCode holds a character code as text, and comparing it with the numbers below makes the
    ''' language convert it to a number. Asc(0) and Asc(9) treat the digits as the characters "0"
    ''' and "9", giving the range 48 to 57. False means the key is accepted and True means it is one
    ''' to stop. Digits, backspace (8), period (46) and minus (45) return False; for example "49",
    ''' the code of "1", returns False, while "65", the code of "A", returns True.
    ''' </summary>
    Public Function TrapKey(ByVal KCode As String) As Boolean

        ' this function only allows the characters that can be entered 
        ' into the text box

        If (KCode >= Asc(0) And (KCode <= Asc(9)) Or _
            KCode = 8 Or (KCode = 46) Or (KCode = 45)) Then
            Return False
        End If

        ' Any other code, including letters and space, is reported as one to stop.
        Return True

    End Function

    ''' <summary>
    ''' Uses the same code-as-text convention and the same inverted result as TrapKey, but accepts
    ''' digits, backspace, underscore (95) and the ASCII letters A to Z and a to z. Period and
    ''' minus, which TrapKey accepts, return True here, so "46" is stopped and a name typed this way
    ''' cannot carry a dot; the .xml ending is added by Save_Xml.
    ''' </summary>
    Public Function TrapKey_xml(ByVal KCode As String) As Boolean

        ' this function only allows the characters that can be entered 
        ' into a filename for XML use 

        If (KCode >= Asc(0) And (KCode <= Asc(9)) Or _
            KCode = 8 Or (KCode = 95) Or _
            (KCode >= Asc("A") And (KCode <= Asc("Z"))) Or _
            (KCode >= Asc("a") And (KCode <= Asc("z"))) _
            ) Then
            Return False
        End If

        ' Spaces, punctuation and every character outside the ASCII letter and digit ranges end up
        ' here as keys to stop.
        Return True

    End Function


End Module 'XML_file_Handler
