''' <summary>
''' Round-trips a configuration through a named memory slot. The shared Globals.TX_CONFIG arrays are
''' sized, a few fields are set and saved under "TESTSLOT", then those fields are zeroed and loaded
''' back, and the loaded values must match. Save and load both act on that same shared block, so the
''' order of save, clear and load is what gives the assertions their meaning.
''' </summary>
Public Class XmlConfigTests

    <Fact>
    Public Sub A_configuration_saved_to_a_memory_slot_loads_back()
        Customise.Supplier_Name = "SysaRex"
        ReDim Globals.TX_CONFIG.fp(47), Globals.TX_CONFIG.config_input_float(3), Globals.TX_CONFIG.config_input_byte(3),
              Globals.TX_CONFIG.config_output_floats(7), Globals.TX_CONFIG.config_output_int(3)
        Globals.TX_CONFIG.config_input_float(1) = 20.5D
        Globals.TX_CONFIG.config_output_int(2) = 7
        Globals.TX_CONFIG.fp(44) = 1.25D
        Globals.TX_CONFIG.units = "DEG C"
        Globals.TX_CONFIG.tag_number = "TAG1"
        Globals.TX_CONFIG.title = "T"
        XML_file_Handler.Save_VALNOTRA16xx_Xml(True, "TESTSLOT")

        Globals.TX_CONFIG.config_input_float(1) = 0
        Globals.TX_CONFIG.config_output_int(2) = 0
        Globals.TX_CONFIG.fp(44) = 0
        Globals.TX_CONFIG.units = ""
        XML_file_Handler.get_VALNOTRA16xx_xml(True, "TESTSLOT")

        Assert.Equal(20.5D, Globals.TX_CONFIG.config_input_float(1))
        Assert.Equal(7, Globals.TX_CONFIG.config_output_int(2))
        Assert.Equal(1.25D, Globals.TX_CONFIG.fp(44))
        Assert.Equal("DEG C", Globals.TX_CONFIG.units)
    End Sub

End Class
