' Loads the program's configuration from an XML file in the startup folder into module-level
' variables that the rest of the program reads. get_settings reads the file into a DataSet, which
' infers one table per repeated element, then copies values out by table position and column name.
' Table 1 holds feature flags, table 2 supplier details, tables 3 to 9 single ON switches, and
' tables 10 to 95 an ON, MODEL and TITLE triple per entry. The method returns nothing, so its
' results exist only as those variables, and it must run before any code that reads them; any
' error during the load ends in one message box.
Partial Module XML_file_Handler


    ''' <summary>
    ''' Takes no arguments and returns nothing; every value it reads is written into variables
    ''' declared outside this method. Calling it again re-reads the file and overwrites those
    ''' variables with whatever the file holds at that moment.
    ''' </summary>
    Public Sub get_settings()
        ' Sends every runtime error in the rest of the method to noFile: a missing or malformed
        ' file, a table index beyond what the file produced, a column name absent from a table, or
        ' a value that cannot be converted to its target variable's type. There is no Resume, so
        ' the first error ends the load. Variables assigned before it keep their new values, while
        ' later ones keep whatever they held before.
        On Error GoTo noFile

        ' The DataSet is local and is dropped when the method ends; only the copied values outlive
        ' it. With no schema supplied, ReadXml infers tables and columns from the file itself, and
        ' inferred columns hold their data as strings. Any conversion to a non-string target
        ' variable therefore happens on assignment from that text.
        Dim get_settings_ds As New DataSet
        ' The path is built from the folder of the running executable, not the current working
        ' directory, so the file must sit beside the program. Tables are numbered in the order
        ' their elements first appear in the file. Inserting or moving one element in the XML
        ' shifts every later index, so each following read picks up the wrong table or fails on a
        ' missing column.
        get_settings_ds.ReadXml(Application.StartupPath & "\SysaRex_settings.xml")
        ' This only proves that table 0 exists; reads from tables 1 to 95 are not checked here. A
        ' file that yields fewer tables fails at the first absent index and ends in the message
        ' box. A file that parses to no tables at all skips the loop, and the method returns
        ' silently with nothing changed.
        If get_settings_ds.Tables.Count > 0 Then
            ' x is the row index used for every table, although its range comes from table 0
            ' alone, and none of table 0's columns are read. If table 0 has zero rows, the loop
            ' body never runs and no variable is assigned, with no message shown.
            Dim x As Integer
            'Only return first row for now as both tables have one row (config from table)
            For x = 0 To get_settings_ds.Tables(0).Rows.Count - 1

                ' Table 1 holds one column per feature flag, read by column name, so a flag
                ' element left out of the file removes that column and the lookup fails into
                ' noFile. If table 0 has more rows than any table read here, Rows(x) runs past
                ' that table's end and the load stops at that point. With several rows, each pass
                ' overwrites the same variables, so the last row's values are the ones left.
                FIELD_ON = get_settings_ds.Tables(1).Rows(x).Item("FIELD")
                FIELD_INHEAD_ON = get_settings_ds.Tables(1).Rows(x).Item("FIELD_INHEAD")
                FIELD_HEAD_ON = get_settings_ds.Tables(1).Rows(x).Item("FIELD_HEAD")
                FIELD_DISPLAY_ON = get_settings_ds.Tables(1).Rows(x).Item("FIELD_DISPLAY")
                FIELD_TRIPS_ON = get_settings_ds.Tables(1).Rows(x).Item("FIELD_TRIPS")
                DIN_ON = get_settings_ds.Tables(1).Rows(x).Item("DIN")
                DIN_LOOP_ON = get_settings_ds.Tables(1).Rows(x).Item("DIN_LOOP")
                DIN_SINGLE_POWERED_ON = get_settings_ds.Tables(1).Rows(x).Item("DIN_SINGLE_POWERED")
                DIN_DUAL_POWERED_ON = get_settings_ds.Tables(1).Rows(x).Item("DIN_DUAL_POWERED")
                DIN_TRIPS_ON = get_settings_ds.Tables(1).Rows(x).Item("DIN_TRIPS")
                DIN_DISPLAY_ON = get_settings_ds.Tables(1).Rows(x).Item("DIN_DISPLAY")
                FIELD_HUMIDITY_ON = get_settings_ds.Tables(1).Rows(x).Item("FIELD_HUMIDITY")
                FIELD_PROBES_ON = get_settings_ds.Tables(1).Rows(x).Item("FIELD_PROBE")
                MODBUS_ON = get_settings_ds.Tables(1).Rows(x).Item("MODBUS")
                ' Table 2 holds the supplier's name, title and version. With one row, x = 0 reads
                ' all three from Rows(0) of the same record.
                Supplier_Name = get_settings_ds.Tables(2).Rows(x).Item("NAME")
                Supplier_Title = get_settings_ds.Tables(2).Rows(x).Item("TITLE")
                Supplier_version = get_settings_ds.Tables(2).Rows(x).Item("VERSION")
                ' Tables 3 to 9 each hold a single column named ON, so the column name alone does
                ' not identify a setting; each variable is bound to its table's position. Two of
                ' these elements swapped in the file would swap the switches they set without
                ' raising any error.
                QUICKCONNECT_ON = get_settings_ds.Tables(3).Rows(x).Item("ON")
                UPDATECHECK_ON = get_settings_ds.Tables(4).Rows(x).Item("ON")
                HELP_ON = get_settings_ds.Tables(5).Rows(x).Item("ON")
                SETTINGS_ON = get_settings_ds.Tables(6).Rows(x).Item("ON")
                ToolOptions_ON = get_settings_ds.Tables(7).Rows(x).Item("ON")
                SPAREOPTION3_ON = get_settings_ds.Tables(8).Rows(x).Item("ON")
                SPAREOPTION4_ON = get_settings_ds.Tables(9).Rows(x).Item("ON")
                ' From table 10 onward, each table carries the same three columns, ON, MODEL and
                ' TITLE, read in that order into the entry's variables. For example,
                ' Tables(10).Rows(0) supplies TTR200_ON, TTR200_MODEL and TTR200. Because every
                ' one of these tables has the same column set, an element out of place in the file
                ' is read without error into another entry's variables.
                TTR200_ON = get_settings_ds.Tables(10).Rows(x).Item("ON")
                TTR200_MODEL = get_settings_ds.Tables(10).Rows(x).Item("MODEL")
                ' Some entries keep their title in the bare name rather than a _TITLE variable.
                ' These are TTR200, TTC200, TTR200V, TTC200V, TTR200TR, PT100_PROBE, PT100_PROBEV,
                ' TC_PROBE, HTR200, HTC200, HTR200V, HTC200V, VALNOTRA1800XR and VALNOTRA1800XTC. The
                ' matching _MODEL and _ON variables follow the usual pattern.
                TTR200 = get_settings_ds.Tables(10).Rows(x).Item("TITLE")
                ' Tables 11 to 14 continue the pattern of one table per entry, each index one
                ' higher than the last. A new entry has to take both the next free index and the
                ' matching position in the file.
                TTC200_ON = get_settings_ds.Tables(11).Rows(x).Item("ON")
                TTC200_MODEL = get_settings_ds.Tables(11).Rows(x).Item("MODEL")
                TTC200 = get_settings_ds.Tables(11).Rows(x).Item("TITLE")
                TTR200V_ON = get_settings_ds.Tables(12).Rows(x).Item("ON")
                TTR200V_MODEL = get_settings_ds.Tables(12).Rows(x).Item("MODEL")
                TTR200V = get_settings_ds.Tables(12).Rows(x).Item("TITLE")
                TTC200V_ON = get_settings_ds.Tables(13).Rows(x).Item("ON")
                TTC200V_MODEL = get_settings_ds.Tables(13).Rows(x).Item("MODEL")
                TTC200V = get_settings_ds.Tables(13).Rows(x).Item("TITLE")
                TTR200TR_ON = get_settings_ds.Tables(14).Rows(x).Item("ON")
                TTR200TR_MODEL = get_settings_ds.Tables(14).Rows(x).Item("MODEL")
                TTR200TR = get_settings_ds.Tables(14).Rows(x).Item("TITLE")
                ' Tables 15 to 17 close the first run of bare-named titles. From table 18 the
                ' TITLE value goes to a _TITLE variable instead, so the target for TITLE has to be
                ' checked entry by entry rather than assumed.
                PT100_PROBE_ON = get_settings_ds.Tables(15).Rows(x).Item("ON")
                PT100_PROBE_MODEL = get_settings_ds.Tables(15).Rows(x).Item("MODEL")
                PT100_PROBE = get_settings_ds.Tables(15).Rows(x).Item("TITLE")
                PT100_PROBEV_ON = get_settings_ds.Tables(16).Rows(x).Item("ON")
                PT100_PROBEV_MODEL = get_settings_ds.Tables(16).Rows(x).Item("MODEL")
                PT100_PROBEV = get_settings_ds.Tables(16).Rows(x).Item("TITLE")
                TC_PROBE_ON = get_settings_ds.Tables(17).Rows(x).Item("ON")
                TC_PROBE_MODEL = get_settings_ds.Tables(17).Rows(x).Item("MODEL")
                TC_PROBE = get_settings_ds.Tables(17).Rows(x).Item("TITLE")
                ' Tables 18 to 31 run without gaps, so the nth entry in this run is table 17 + n.
                ' The first entry, VALNOTRA1600T, is table 18, and the fourteenth, VALNOTRA710, is
                ' table 31.
                VALNOTRA1600T_ON = get_settings_ds.Tables(18).Rows(x).Item("ON")
                VALNOTRA1600T_MODEL = get_settings_ds.Tables(18).Rows(x).Item("MODEL")
                VALNOTRA1600T_TITLE = get_settings_ds.Tables(18).Rows(x).Item("TITLE")
                VALNOTRA1600VI_ON = get_settings_ds.Tables(19).Rows(x).Item("ON")
                VALNOTRA1600VI_MODEL = get_settings_ds.Tables(19).Rows(x).Item("MODEL")
                VALNOTRA1600VI_TITLE = get_settings_ds.Tables(19).Rows(x).Item("TITLE")
                VALNOTRA1600B_ON = get_settings_ds.Tables(20).Rows(x).Item("ON")
                VALNOTRA1600B_MODEL = get_settings_ds.Tables(20).Rows(x).Item("MODEL")
                VALNOTRA1600B_TITLE = get_settings_ds.Tables(20).Rows(x).Item("TITLE")
                VALNOTRA1600F_ON = get_settings_ds.Tables(21).Rows(x).Item("ON")
                VALNOTRA1600F_MODEL = get_settings_ds.Tables(21).Rows(x).Item("MODEL")
                VALNOTRA1600F_TITLE = get_settings_ds.Tables(21).Rows(x).Item("TITLE")
                VALNOTRA1633_ON = get_settings_ds.Tables(22).Rows(x).Item("ON")
                VALNOTRA1633_MODEL = get_settings_ds.Tables(22).Rows(x).Item("MODEL")
                VALNOTRA1633_TITLE = get_settings_ds.Tables(22).Rows(x).Item("TITLE")
                VALNOTRA1636_ON = get_settings_ds.Tables(23).Rows(x).Item("ON")
                VALNOTRA1636_MODEL = get_settings_ds.Tables(23).Rows(x).Item("MODEL")
                VALNOTRA1636_TITLE = get_settings_ds.Tables(23).Rows(x).Item("TITLE")
                ' VALNOTRA1750_MENU and VALNOTRA1750 are separate tables, 24 and 25, each with its
                ' own ON, MODEL and TITLE, so the two sets of variables load independently of each
                ' other.
                VALNOTRA1750_MENU_ON = get_settings_ds.Tables(24).Rows(x).Item("ON")
                VALNOTRA1750_MENU_MODEL = get_settings_ds.Tables(24).Rows(x).Item("MODEL")
                VALNOTRA1750_MENU_TITLE = get_settings_ds.Tables(24).Rows(x).Item("TITLE")
                VALNOTRA1750_ON = get_settings_ds.Tables(25).Rows(x).Item("ON")
                VALNOTRA1750_MODEL = get_settings_ds.Tables(25).Rows(x).Item("MODEL")
                VALNOTRA1750_TITLE = get_settings_ds.Tables(25).Rows(x).Item("TITLE")
                VALNOTRA1760_ON = get_settings_ds.Tables(26).Rows(x).Item("ON")
                VALNOTRA1760_MODEL = get_settings_ds.Tables(26).Rows(x).Item("MODEL")
                VALNOTRA1760_TITLE = get_settings_ds.Tables(26).Rows(x).Item("TITLE")
                VALNOTRA1700_ON = get_settings_ds.Tables(27).Rows(x).Item("ON")
                VALNOTRA1700_MODEL = get_settings_ds.Tables(27).Rows(x).Item("MODEL")
                VALNOTRA1700_TITLE = get_settings_ds.Tables(27).Rows(x).Item("TITLE")
                VALNOTRA1610_ON = get_settings_ds.Tables(28).Rows(x).Item("ON")
                VALNOTRA1610_MODEL = get_settings_ds.Tables(28).Rows(x).Item("MODEL")
                VALNOTRA1610_TITLE = get_settings_ds.Tables(28).Rows(x).Item("TITLE")
                VALNOTRA1620_ON = get_settings_ds.Tables(29).Rows(x).Item("ON")
                VALNOTRA1620_MODEL = get_settings_ds.Tables(29).Rows(x).Item("MODEL")
                VALNOTRA1620_TITLE = get_settings_ds.Tables(29).Rows(x).Item("TITLE")
                VALNOTRA1630_ON = get_settings_ds.Tables(30).Rows(x).Item("ON")
                VALNOTRA1630_MODEL = get_settings_ds.Tables(30).Rows(x).Item("MODEL")
                VALNOTRA1630_TITLE = get_settings_ds.Tables(30).Rows(x).Item("TITLE")
                VALNOTRA710_ON = get_settings_ds.Tables(31).Rows(x).Item("ON")
                VALNOTRA710_MODEL = get_settings_ds.Tables(31).Rows(x).Item("MODEL")
                VALNOTRA710_TITLE = get_settings_ds.Tables(31).Rows(x).Item("TITLE")


                ' The blank lines between groups only separate the source. Table indexes continue
                ' unbroken across them, here from 31 to 32.
                VALNOTRA206P_ON = get_settings_ds.Tables(32).Rows(x).Item("ON")
                VALNOTRA206P_MODEL = get_settings_ds.Tables(32).Rows(x).Item("MODEL")
                VALNOTRA206P_TITLE = get_settings_ds.Tables(32).Rows(x).Item("TITLE")
                VALNOTRA206TC_ON = get_settings_ds.Tables(33).Rows(x).Item("ON")
                VALNOTRA206TC_MODEL = get_settings_ds.Tables(33).Rows(x).Item("MODEL")
                VALNOTRA206TC_TITLE = get_settings_ds.Tables(33).Rows(x).Item("TITLE")

                VALNOTRA161_ON = get_settings_ds.Tables(34).Rows(x).Item("ON")
                VALNOTRA161_MODEL = get_settings_ds.Tables(34).Rows(x).Item("MODEL")
                VALNOTRA161_TITLE = get_settings_ds.Tables(34).Rows(x).Item("TITLE")
                VALNOTRA162_ON = get_settings_ds.Tables(35).Rows(x).Item("ON")
                VALNOTRA162_MODEL = get_settings_ds.Tables(35).Rows(x).Item("MODEL")
                VALNOTRA162_TITLE = get_settings_ds.Tables(35).Rows(x).Item("TITLE")


                VALNOTRA161DP_ON = get_settings_ds.Tables(36).Rows(x).Item("ON")
                VALNOTRA161DP_MODEL = get_settings_ds.Tables(36).Rows(x).Item("MODEL")
                VALNOTRA161DP_TITLE = get_settings_ds.Tables(36).Rows(x).Item("TITLE")
                VALNOTRA162DP_ON = get_settings_ds.Tables(37).Rows(x).Item("ON")
                VALNOTRA162DP_MODEL = get_settings_ds.Tables(37).Rows(x).Item("MODEL")
                VALNOTRA162DP_TITLE = get_settings_ds.Tables(37).Rows(x).Item("TITLE")


                ' Tables 38 to 41 sit between groups that use _TITLE variables but write their
                ' titles to bare names. The TITLE target therefore switches style here and
                ' switches back at table 42.
                HTR200_ON = get_settings_ds.Tables(38).Rows(x).Item("ON")
                HTR200_MODEL = get_settings_ds.Tables(38).Rows(x).Item("MODEL")
                HTR200 = get_settings_ds.Tables(38).Rows(x).Item("TITLE")
                HTC200_ON = get_settings_ds.Tables(39).Rows(x).Item("ON")
                HTC200_MODEL = get_settings_ds.Tables(39).Rows(x).Item("MODEL")
                HTC200 = get_settings_ds.Tables(39).Rows(x).Item("TITLE")
                HTR200V_ON = get_settings_ds.Tables(40).Rows(x).Item("ON")
                HTR200V_MODEL = get_settings_ds.Tables(40).Rows(x).Item("MODEL")
                HTR200V = get_settings_ds.Tables(40).Rows(x).Item("TITLE")
                HTC200V_ON = get_settings_ds.Tables(41).Rows(x).Item("ON")
                HTC200V_MODEL = get_settings_ds.Tables(41).Rows(x).Item("MODEL")
                HTC200V = get_settings_ds.Tables(41).Rows(x).Item("TITLE")


                ' In tables 42 to 45, the plain VALNOTRA1603 entry comes last at 45, after its I,
                ' TC and P variants. Table order here does not follow name order, so the index has
                ' to be read from the code rather than worked out from the names.
                VALNOTRA1603I_ON = get_settings_ds.Tables(42).Rows(x).Item("ON")
                VALNOTRA1603I_MODEL = get_settings_ds.Tables(42).Rows(x).Item("MODEL")
                VALNOTRA1603I_TITLE = get_settings_ds.Tables(42).Rows(x).Item("TITLE")
                VALNOTRA1603TC_ON = get_settings_ds.Tables(43).Rows(x).Item("ON")
                VALNOTRA1603TC_MODEL = get_settings_ds.Tables(43).Rows(x).Item("MODEL")
                VALNOTRA1603TC_TITLE = get_settings_ds.Tables(43).Rows(x).Item("TITLE")
                VALNOTRA1603P_ON = get_settings_ds.Tables(44).Rows(x).Item("ON")
                VALNOTRA1603P_MODEL = get_settings_ds.Tables(44).Rows(x).Item("MODEL")
                VALNOTRA1603P_TITLE = get_settings_ds.Tables(44).Rows(x).Item("TITLE")
                VALNOTRA1603_ON = get_settings_ds.Tables(45).Rows(x).Item("ON")
                VALNOTRA1603_MODEL = get_settings_ds.Tables(45).Rows(x).Item("MODEL")
                VALNOTRA1603_TITLE = get_settings_ds.Tables(45).Rows(x).Item("TITLE")


                STA206P_ON = get_settings_ds.Tables(46).Rows(x).Item("ON")
                STA206P_MODEL = get_settings_ds.Tables(46).Rows(x).Item("MODEL")
                STA206P_TITLE = get_settings_ds.Tables(46).Rows(x).Item("TITLE")


                VELNOTRO_ON = get_settings_ds.Tables(47).Rows(x).Item("ON")
                VELNOTRO_MODEL = get_settings_ds.Tables(47).Rows(x).Item("MODEL")
                VELNOTRO_TITLE = get_settings_ds.Tables(47).Rows(x).Item("TITLE")

                VALNOTRA1720_ON = get_settings_ds.Tables(48).Rows(x).Item("ON")
                VALNOTRA1720_MODEL = get_settings_ds.Tables(48).Rows(x).Item("MODEL")
                VALNOTRA1720_TITLE = get_settings_ds.Tables(48).Rows(x).Item("TITLE")
                VALNOTRA160_ON = get_settings_ds.Tables(49).Rows(x).Item("ON")
                VALNOTRA160_MODEL = get_settings_ds.Tables(49).Rows(x).Item("MODEL")
                VALNOTRA160_TITLE = get_settings_ds.Tables(49).Rows(x).Item("TITLE")

                VALNOTRA160V_ON = get_settings_ds.Tables(50).Rows(x).Item("ON")
                VALNOTRA160V_MODEL = get_settings_ds.Tables(50).Rows(x).Item("MODEL")
                VALNOTRA160V_TITLE = get_settings_ds.Tables(50).Rows(x).Item("TITLE")
                VALNOTRA160M_ON = get_settings_ds.Tables(51).Rows(x).Item("ON")
                VALNOTRA160M_MODEL = get_settings_ds.Tables(51).Rows(x).Item("MODEL")
                VALNOTRA160M_TITLE = get_settings_ds.Tables(51).Rows(x).Item("TITLE")

                ' Table 52 uses the same three columns as the tables around it, so the TOOLBOX
                ' variables are switched on, given a model and titled through the same file
                ' mechanism.
                TOOLBOX_ON = get_settings_ds.Tables(52).Rows(x).Item("ON")
                TOOLBOX_MODEL = get_settings_ds.Tables(52).Rows(x).Item("MODEL")
                TOOLBOX_TITLE = get_settings_ds.Tables(52).Rows(x).Item("TITLE")

                VALNOTRA1800XR_ON = get_settings_ds.Tables(53).Rows(x).Item("ON")
                VALNOTRA1800XR_MODEL = get_settings_ds.Tables(53).Rows(x).Item("MODEL")
                VALNOTRA1800XR = get_settings_ds.Tables(53).Rows(x).Item("TITLE")
                VALNOTRA1800XTC_ON = get_settings_ds.Tables(54).Rows(x).Item("ON")
                VALNOTRA1800XTC_MODEL = get_settings_ds.Tables(54).Rows(x).Item("MODEL")
                VALNOTRA1800XTC = get_settings_ds.Tables(54).Rows(x).Item("TITLE")

                VALNOTRA206TH_ON = get_settings_ds.Tables(55).Rows(x).Item("ON")
                VALNOTRA206TH_MODEL = get_settings_ds.Tables(55).Rows(x).Item("MODEL")
                VALNOTRA206TH_TITLE = get_settings_ds.Tables(55).Rows(x).Item("TITLE")

                ' Tables 56 to 60 hold VALNOTRA1605 and its P, TC, TH and W variants in
                ' consecutive order. With one row each, all fifteen variables come from Rows(0) of
                ' these five tables.
                VALNOTRA1605_ON = get_settings_ds.Tables(56).Rows(x).Item("ON")
                VALNOTRA1605_MODEL = get_settings_ds.Tables(56).Rows(x).Item("MODEL")
                VALNOTRA1605_TITLE = get_settings_ds.Tables(56).Rows(x).Item("TITLE")
                VALNOTRA1605P_ON = get_settings_ds.Tables(57).Rows(x).Item("ON")
                VALNOTRA1605P_MODEL = get_settings_ds.Tables(57).Rows(x).Item("MODEL")
                VALNOTRA1605P_TITLE = get_settings_ds.Tables(57).Rows(x).Item("TITLE")
                VALNOTRA1605TC_ON = get_settings_ds.Tables(58).Rows(x).Item("ON")
                VALNOTRA1605TC_MODEL = get_settings_ds.Tables(58).Rows(x).Item("MODEL")
                VALNOTRA1605TC_TITLE = get_settings_ds.Tables(58).Rows(x).Item("TITLE")

                VALNOTRA1605TH_ON = get_settings_ds.Tables(59).Rows(x).Item("ON")
                VALNOTRA1605TH_MODEL = get_settings_ds.Tables(59).Rows(x).Item("MODEL")
                VALNOTRA1605TH_TITLE = get_settings_ds.Tables(59).Rows(x).Item("TITLE")

                VALNOTRA1605W_ON = get_settings_ds.Tables(60).Rows(x).Item("ON")
                VALNOTRA1605W_MODEL = get_settings_ds.Tables(60).Rows(x).Item("MODEL")
                VALNOTRA1605W_TITLE = get_settings_ds.Tables(60).Rows(x).Item("TITLE")

                ' Tables 61 to 63 and 64 to 66 mirror each other, each group holding a base entry,
                ' an X entry and a MENU entry. Each of these is its own table with its own ON
                ' switch.
                VALNOTRA210_ON = get_settings_ds.Tables(61).Rows(x).Item("ON")
                VALNOTRA210_MODEL = get_settings_ds.Tables(61).Rows(x).Item("MODEL")
                VALNOTRA210_TITLE = get_settings_ds.Tables(61).Rows(x).Item("TITLE")
                VALNOTRA210X_ON = get_settings_ds.Tables(62).Rows(x).Item("ON")
                VALNOTRA210X_MODEL = get_settings_ds.Tables(62).Rows(x).Item("MODEL")
                VALNOTRA210X_TITLE = get_settings_ds.Tables(62).Rows(x).Item("TITLE")

                VALNOTRA210MENU_ON = get_settings_ds.Tables(63).Rows(x).Item("ON")
                VALNOTRA210MENU_MODEL = get_settings_ds.Tables(63).Rows(x).Item("MODEL")
                VALNOTRA210MENU_TITLE = get_settings_ds.Tables(63).Rows(x).Item("TITLE")


                VALNOTRA310_ON = get_settings_ds.Tables(64).Rows(x).Item("ON")
                VALNOTRA310_MODEL = get_settings_ds.Tables(64).Rows(x).Item("MODEL")
                VALNOTRA310_TITLE = get_settings_ds.Tables(64).Rows(x).Item("TITLE")
                VALNOTRA310X_ON = get_settings_ds.Tables(65).Rows(x).Item("ON")
                VALNOTRA310X_MODEL = get_settings_ds.Tables(65).Rows(x).Item("MODEL")
                VALNOTRA310X_TITLE = get_settings_ds.Tables(65).Rows(x).Item("TITLE")

                VALNOTRA310MENU_ON = get_settings_ds.Tables(66).Rows(x).Item("ON")
                VALNOTRA310MENU_MODEL = get_settings_ds.Tables(66).Rows(x).Item("MODEL")
                VALNOTRA310MENU_TITLE = get_settings_ds.Tables(66).Rows(x).Item("TITLE")


                ' Tables 67 to 85 hold nineteen DM entries in a row. The DM650 group spans 67 to
                ' 75 (nine tables), the DM670 group spans 76 to 84 (nine tables), and DM715 stands
                ' alone at 85.
                DM650_ON = get_settings_ds.Tables(67).Rows(x).Item("ON")
                DM650_MODEL = get_settings_ds.Tables(67).Rows(x).Item("MODEL")
                DM650_TITLE = get_settings_ds.Tables(67).Rows(x).Item("TITLE")

                DM650TM_ON = get_settings_ds.Tables(68).Rows(x).Item("ON")
                DM650TM_MODEL = get_settings_ds.Tables(68).Rows(x).Item("MODEL")
                DM650TM_TITLE = get_settings_ds.Tables(68).Rows(x).Item("TITLE")

                DM650HM_ON = get_settings_ds.Tables(69).Rows(x).Item("ON")
                DM650HM_MODEL = get_settings_ds.Tables(69).Rows(x).Item("MODEL")
                DM650HM_TITLE = get_settings_ds.Tables(69).Rows(x).Item("TITLE")

                DM650PM_ON = get_settings_ds.Tables(70).Rows(x).Item("ON")
                DM650PM_MODEL = get_settings_ds.Tables(70).Rows(x).Item("MODEL")
                DM650PM_TITLE = get_settings_ds.Tables(70).Rows(x).Item("TITLE")

                DM650VI_ON = get_settings_ds.Tables(71).Rows(x).Item("ON")
                DM650VI_MODEL = get_settings_ds.Tables(71).Rows(x).Item("MODEL")
                DM650VI_TITLE = get_settings_ds.Tables(71).Rows(x).Item("TITLE")

                DM650LP_ON = get_settings_ds.Tables(72).Rows(x).Item("ON")
                DM650LP_MODEL = get_settings_ds.Tables(72).Rows(x).Item("MODEL")
                DM650LP_TITLE = get_settings_ds.Tables(72).Rows(x).Item("TITLE")

                DM650LC_ON = get_settings_ds.Tables(73).Rows(x).Item("ON")
                DM650LC_MODEL = get_settings_ds.Tables(73).Rows(x).Item("MODEL")
                DM650LC_TITLE = get_settings_ds.Tables(73).Rows(x).Item("TITLE")

                DM650RT_ON = get_settings_ds.Tables(74).Rows(x).Item("ON")
                DM650RT_MODEL = get_settings_ds.Tables(74).Rows(x).Item("MODEL")
                DM650RT_TITLE = get_settings_ds.Tables(74).Rows(x).Item("TITLE")

                DM650_2_ON = get_settings_ds.Tables(75).Rows(x).Item("ON")
                DM650_2_MODEL = get_settings_ds.Tables(75).Rows(x).Item("MODEL")
                DM650_2_TITLE = get_settings_ds.Tables(75).Rows(x).Item("TITLE")

                DM670_ON = get_settings_ds.Tables(76).Rows(x).Item("ON")
                DM670_MODEL = get_settings_ds.Tables(76).Rows(x).Item("MODEL")
                DM670_TITLE = get_settings_ds.Tables(76).Rows(x).Item("TITLE")

                DM670TM_ON = get_settings_ds.Tables(77).Rows(x).Item("ON")
                DM670TM_MODEL = get_settings_ds.Tables(77).Rows(x).Item("MODEL")
                DM670TM_TITLE = get_settings_ds.Tables(77).Rows(x).Item("TITLE")

                DM670HM_ON = get_settings_ds.Tables(78).Rows(x).Item("ON")
                DM670HM_MODEL = get_settings_ds.Tables(78).Rows(x).Item("MODEL")
                DM670HM_TITLE = get_settings_ds.Tables(78).Rows(x).Item("TITLE")

                DM670PM_ON = get_settings_ds.Tables(79).Rows(x).Item("ON")
                DM670PM_MODEL = get_settings_ds.Tables(79).Rows(x).Item("MODEL")
                DM670PM_TITLE = get_settings_ds.Tables(79).Rows(x).Item("TITLE")

                DM670VI_ON = get_settings_ds.Tables(80).Rows(x).Item("ON")
                DM670VI_MODEL = get_settings_ds.Tables(80).Rows(x).Item("MODEL")
                DM670VI_TITLE = get_settings_ds.Tables(80).Rows(x).Item("TITLE")

                DM670LP_ON = get_settings_ds.Tables(81).Rows(x).Item("ON")
                DM670LP_MODEL = get_settings_ds.Tables(81).Rows(x).Item("MODEL")
                DM670LP_TITLE = get_settings_ds.Tables(81).Rows(x).Item("TITLE")

                DM670LC_ON = get_settings_ds.Tables(82).Rows(x).Item("ON")
                DM670LC_MODEL = get_settings_ds.Tables(82).Rows(x).Item("MODEL")
                DM670LC_TITLE = get_settings_ds.Tables(82).Rows(x).Item("TITLE")

                DM670_1_ON = get_settings_ds.Tables(83).Rows(x).Item("ON")
                DM670_1_MODEL = get_settings_ds.Tables(83).Rows(x).Item("MODEL")
                DM670_1_TITLE = get_settings_ds.Tables(83).Rows(x).Item("TITLE")

                DM670_2_ON = get_settings_ds.Tables(84).Rows(x).Item("ON")
                DM670_2_MODEL = get_settings_ds.Tables(84).Rows(x).Item("MODEL")
                DM670_2_TITLE = get_settings_ds.Tables(84).Rows(x).Item("TITLE")

                DM715_ON = get_settings_ds.Tables(85).Rows(x).Item("ON")
                DM715_MODEL = get_settings_ds.Tables(85).Rows(x).Item("MODEL")
                DM715_TITLE = get_settings_ds.Tables(85).Rows(x).Item("TITLE")


                ' Tables 86 to 89 are four numbered DM3XX entries with identical columns. Nothing
                ' but position tells them apart, so their order in the file must match the
                ' trailing digit.
                DM3XX1_ON = get_settings_ds.Tables(86).Rows(x).Item("ON")
                DM3XX1_MODEL = get_settings_ds.Tables(86).Rows(x).Item("MODEL")
                DM3XX1_TITLE = get_settings_ds.Tables(86).Rows(x).Item("TITLE")

                DM3XX2_ON = get_settings_ds.Tables(87).Rows(x).Item("ON")
                DM3XX2_MODEL = get_settings_ds.Tables(87).Rows(x).Item("MODEL")
                DM3XX2_TITLE = get_settings_ds.Tables(87).Rows(x).Item("TITLE")

                DM3XX3_ON = get_settings_ds.Tables(88).Rows(x).Item("ON")
                DM3XX3_MODEL = get_settings_ds.Tables(88).Rows(x).Item("MODEL")
                DM3XX3_TITLE = get_settings_ds.Tables(88).Rows(x).Item("TITLE")

                DM3XX4_ON = get_settings_ds.Tables(89).Rows(x).Item("ON")
                DM3XX4_MODEL = get_settings_ds.Tables(89).Rows(x).Item("MODEL")
                DM3XX4_TITLE = get_settings_ds.Tables(89).Rows(x).Item("TITLE")

                ' Tables 90 to 95 are the last the method reads, so the file has to produce at
                ' least 96 tables for the loop body to finish. With one table fewer, the read at
                ' index 95 fails after everything before it has been assigned.
                VALNOTRA320_ON = get_settings_ds.Tables(90).Rows(x).Item("ON")
                VALNOTRA320_MODEL = get_settings_ds.Tables(90).Rows(x).Item("MODEL")
                VALNOTRA320_TITLE = get_settings_ds.Tables(90).Rows(x).Item("TITLE")

                VALNOTRA406TC_ON = get_settings_ds.Tables(91).Rows(x).Item("ON")
                VALNOTRA406TC_MODEL = get_settings_ds.Tables(91).Rows(x).Item("MODEL")
                VALNOTRA406TC_TITLE = get_settings_ds.Tables(91).Rows(x).Item("TITLE")

                VALNOTRA315_ON = get_settings_ds.Tables(92).Rows(x).Item("ON")
                VALNOTRA315_MODEL = get_settings_ds.Tables(92).Rows(x).Item("MODEL")
                VALNOTRA315_TITLE = get_settings_ds.Tables(92).Rows(x).Item("TITLE")

                VALNOTRA1615_ON = get_settings_ds.Tables(93).Rows(x).Item("ON")
                VALNOTRA1615_MODEL = get_settings_ds.Tables(93).Rows(x).Item("MODEL")
                VALNOTRA1615_TITLE = get_settings_ds.Tables(93).Rows(x).Item("TITLE")

                VALNOTRA106P_ON = get_settings_ds.Tables(94).Rows(x).Item("ON")
                VALNOTRA106P_MODEL = get_settings_ds.Tables(94).Rows(x).Item("MODEL")
                VALNOTRA106P_TITLE = get_settings_ds.Tables(94).Rows(x).Item("TITLE")

                ' Table 95 is the final read of each pass. After it, the loop moves to the next
                ' row of table 0, if there is one, and reads every table again at that row index.
                VALNOTRA1400VI_ON = get_settings_ds.Tables(95).Rows(x).Item("ON")
                VALNOTRA1400VI_MODEL = get_settings_ds.Tables(95).Rows(x).Item("MODEL")
                VALNOTRA1400VI_TITLE = get_settings_ds.Tables(95).Rows(x).Item("TITLE")

            Next
        End If

        ' Leaves before the handler so that a load that reached this point shows no message.
        ' Without it, execution would fall through into noFile and report an error even after a
        ' complete load.
        Exit Sub
' Reached only through the On Error jump. It shows a message and ends the method without retrying
' and without resetting variables that were already assigned.
noFile:

        ' The message is the only signal of failure: the method returns normally to its caller
        ' either way. A caller therefore cannot tell from the call itself whether the settings
        ' loaded.
        MessageBox.Show("error reading configuration, please close program and try again")
    End Sub
End Module
