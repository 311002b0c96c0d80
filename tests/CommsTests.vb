' The project's comms modules against the simulated devices of stubs/ (SimDevice, HIDDLLInterface).
Public Class CommsTests

    ''' <summary>
    ''' A fresh CONFIG_BLOCK holds Nothing in each of its arrays, so they are sized here; ReDim (47)
    ''' gives 48 elements, ReDim (3) gives 4, and so on.
    ''' </summary>
    Private Shared Function Cfg() As USB_FTDI.CONFIG_BLOCK
        Dim c As USB_FTDI.CONFIG_BLOCK
        ReDim c.fp(47), c.config_input_float(3), c.config_input_byte(3), c.config_output_floats(7), c.config_output_int(3)
        Return c
    End Function

    <Fact>
    Public Sub Quick_connect_names_the_attached_device_and_none()
        ' Attach names the one simulated unit, and Attach(Nothing) leaves none, after which the
        ' quick connect is expected to give the FT_DEVICE_NOT_FOUND code as text rather than a
        ' name.
        SimDevice.Attach("PRESS_IND1")
        Assert.Equal("PRESS_IND1", USB_FTDI.Get_Connected_Device())
        SimDevice.Attach(Nothing)
        Assert.Equal(CStr(Globals.FT_ERRORS.FT_DEVICE_NOT_FOUND), USB_FTDI.Get_Connected_Device())
        ' With nothing attached, a process read may fail with any code except FT_OK.
        Assert.NotEqual(Globals.FT_ERRORS.FT_OK, USB_FTDI.Command_READ_CHANNEL_PROCESS("DIN_UNI", New USB_FTDI.PROCESS_BLOCK, 1))
    End Sub

    <Fact>
    Public Sub Din_transmitter_config_round_trip_and_process()
        SimDevice.Attach("DIN_UNI")
        ' r is a second, separately sized block, so the values checked after the read can only
        ' have come from the unit and not from c.
        Dim c = Cfg(), r = Cfg(), p As USB_FTDI.PROCESS_BLOCK
        ' 12.5 is exact in single precision, so five decimals hold on the way back; StartsWith
        ' lets the read-back tag carry characters after the seven written.
        c.fp(5) = 12.5D : c.config_output_int(2) = 3 : c.title = "TITLE" : c.tag_number = "TAG-7"
        Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_FTDI.Command_WRITE_CONFIG("DIN_UNI", c, 1))
        Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_FTDI.Command_READ_CONFIG("DIN_UNI", r, 1))
        Assert.Equal(12.5, CDbl(r.fp(5)), 5) : Assert.Equal(3, r.config_output_int(2)) : Assert.StartsWith("TAG-7", r.tag_number)
        ' PROCESS_DATA is sized to 10 elements before the read, which fills it in place through p.
        ReDim p.PROCESS_DATA(9)
        Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_FTDI.Command_READ_CHANNEL_PROCESS("DIN_UNI", p, 1))
        Assert.InRange(p.PROCESS_DATA(1), 19D, 21D)
        ' A name other than the attached one must be reported as not opened.
        Assert.Equal(Globals.FT_ERRORS.FT_DEVICE_NOT_OPENED, USB_FTDI.IsDeviceConnected("DIN_FRQ"))
    End Sub

    <Fact>
    Public Sub Smart_display_config_round_trip_and_process()
        ' A unit of its own (the second number), so that the display screens find PRESS_IND1 as it left the factory.
        SimDevice.Attach("PRESS_IND1:9")
        ' DM600_config is a shared field of Smart_Display_comms that the write and read commands
        ' use directly, so its arrays are sized and filled in place rather than passed in.
        With Smart_Display_comms.DM600_config
            ReDim .fp(47), .config_input_float(3), .config_input_byte(3), .floats(15), .int(15), .display_message_float(6),
                  .display_message(10), .display_alert(7), .display_temperature_on(7), .display_messageA_on(7), .display_messageB_on(7),
                  .relay_message_on_A(1), .relay_message_on_B(1), .transducer_range(7)
            .fp(7) = 2.25D : .floats(3) = -4.5D : .units = "BAR"
        End With
        Assert.Equal(Globals.FT_ERRORS.FT_OK, Smart_Display_comms.Command_WRITE_SMART_DISPLAY_CONFIG("PRESS_IND1", 0))
        ' Both values are zeroed between write and read so that the asserts can only pass on
        ' values brought back from the unit.
        Smart_Display_comms.DM600_config.fp(7) = 0 : Smart_Display_comms.DM600_config.floats(3) = 0
        Assert.Equal(Globals.FT_ERRORS.FT_OK, Smart_Display_comms.Command_READ_SMART_DISPLAY_CONFIG("PRESS_IND1", 0))
        Assert.Equal(2.25, CDbl(Smart_Display_comms.DM600_config.fp(7)), 5)
        Assert.Equal(-4.5, CDbl(Smart_Display_comms.DM600_config.floats(3)), 5)
        ' DATA is sized to 20 elements for the process read to fill; element 0 is expected near
        ' 10.
        ReDim Smart_Display_comms.DM600_PROCESS_DATA.DATA(19)
        Assert.Equal(Globals.FT_ERRORS.FT_OK, Smart_Display_comms.Command_READ_SMART_DISPLAY_PROCESS("PRESS_IND1", 0))
        Assert.InRange(Smart_Display_comms.DM600_PROCESS_DATA.DATA(0), 9D, 11D)
    End Sub

    <Fact>
    Public Sub Economy_din_sensor_round_trip_and_process()
        SimDevice.Attach("VALNOTRA1400VI")
        Dim c, r As Economy_DIN_Comms.ECODIN_INPUT_CONFIG
        ' Both blocks get their arrays; r stays apart from c so the check after the read proves
        ' the value came from the unit.
        ReDim c.fp(47), c.config_input_float(3), c.config_input_byte(3), r.fp(47), r.config_input_float(3), r.config_input_byte(3)
        ' MY_ECODIN_PROCESS_DATA is shared and passed back into the process read; ReDim (10) gives
        ' 11 elements, of which element 2 is checked near 30.
        ReDim Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(10)
        c.config_input_float(2) = 7.75D : c.units = "mA"
        ' The same &HE000 is given to the write and the read, so the read fetches the block that
        ' was just written.
        Assert.Equal(Globals.FT_ERRORS.FT_OK, Economy_DIN_Comms.Command_WRITE_ECODIN_SENSOR_DATA("VALNOTRA1400VI", c, 1, &HE000))
        Assert.Equal(Globals.FT_ERRORS.FT_OK, Economy_DIN_Comms.Command_READ_ECODIN_SENSOR_DATA("VALNOTRA1400VI", r, 1, &HE000))
        Assert.Equal(7.75, CDbl(r.config_input_float(2)), 5)
        Assert.Equal(Globals.FT_ERRORS.FT_OK, Economy_DIN_Comms.Command_READ_ECODIN_PROCESS("VALNOTRA1400VI", Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA, 1))
        Assert.InRange(Economy_DIN_Comms.MY_ECODIN_PROCESS_DATA.PROCESS_DATA(2), 29D, 31D)
    End Sub

    ''' <summary>A float stored in the middle of a buffer leaves the bytes after it; four bytes with a top byte
    ''' above 127 read back as their value; a 16-bit write out of range leaves the frame header.</summary>
    <Fact>
    Public Sub Byte_array_helpers_keep_neighbouring_bytes_and_read_a_high_top_byte()
        ' 1.0 as a single is 3F800000 hex, stored little-endian at offset 0 as 00 00 80 3F; the 7s
        ' in bytes 4 to 7 must be left as they were.
        Dim b() As Byte = {0, 0, 0, 0, 7, 7, 7, 7}
        ByteArrays.LoadFloat2ByteArray(1D, 0, b)
        Assert.Equal(New Byte() {0, 0, &H80, &H3F, 7, 7, 7, 7}, b)
        ' Bytes 00 00 00 C0 little-endian are C0000000 hex, 3221225472; read as a signed 32-bit
        ' value they would be -1073741824, so the expected number shows the top byte is not taken
        ' as a sign.
        Assert.Equal(3221225472L, CLng(ByteArrays.TransferByteArray2FourByteLong(0, New Byte() {0, 0, 0, &HC0}, False)))
        ' 70000 does not fit in 16 bits (its limit is 65535); it is written at offset 2, and only
        ' bytes 0 and 1 are checked to be still 9.
        Dim h() As Byte = {9, 9, 9, 9}, v As Integer = 70000
        ByteArrays.TransfertwoByteInterger2ByteArray(v, 2, h)
        Assert.Equal({9, 9}, {h(0), h(1)})
    End Sub

    <Fact>
    Public Sub Loop_cable_model_config_round_trip_process_and_bad_crc()
        SimDevice.Attach("USBCON:19")
        ' The model read with 19 matches the number after the colon in the attached name, and 24
        ' is expected to fail.
        Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_TTx200_MODEL("USBCON", 19, 0))
        Assert.NotEqual(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_TTx200_MODEL("USBCON", 24, 0))
        ' r is left with its arrays unsized, so the read has to supply them for the asserts after
        ' it to index r.fp and the others.
        Dim c = Cfg(), r As USB_FTDI.CONFIG_BLOCK, p As USB_FTDI.PROCESS_BLOCK
        ' config_input_byte(1) = -2 checks that a negative value survives the round trip; the
        ' other three fields cover a float, an int and a string.
        c.fp(40) = 100.5D : c.config_input_byte(1) = -2 : c.config_output_int(0) = 7 : c.units = "DEGC"
        Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_SET_TTx200_CONFIG("USBCON", c))
        Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_TTx200_CONFIG("USBCON", r))
        Assert.Equal(100.5, CDbl(r.fp(40)), 5) : Assert.Equal(-2, r.config_input_byte(1)) : Assert.Equal(7, r.config_output_int(0)) : Assert.Equal("DEGC", r.units)
        Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_LOOP.Command_READ_TTx200_PROCESS("USBCON", p))
        Assert.InRange(p.PROCESS_DATA(2), 19D, 21D)
        ' Only the reply to the next request is spoiled, and the process read must then report
        ' FT_RECEIVED_BAD_CRC rather than FT_OK.
        SimDevice.CorruptNextReply = True
        Assert.Equal(Globals.FT_ERRORS.FT_RECEIVED_BAD_CRC, USB_LOOP.Command_READ_TTx200_PROCESS("USBCON", p))
    End Sub

    <Fact>
    Public Sub Din_16x0_config_over_the_loop_frames()
        SimDevice.Attach("VALNOTRA1610")
        Dim c, r As USB_FTDI.CONFIG_DATA
        ' CONFIG_DATA needs no arrays sized; the three fields are a whole number and two floats,
        ' 250 and 0.5 both being exact in single precision.
        c.units = 2 : c.high_range = 250D : c.hyst_B = 0.5D
        Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_FTDI.Command_WRITE_VALNOTRA16X0_CONFIG("VALNOTRA1610", c))
        Assert.Equal(Globals.FT_ERRORS.FT_OK, USB_FTDI.Command_READ_VALNOTRA16X0_CONFIG("VALNOTRA1610", r))
        Assert.Equal(2, r.units) : Assert.Equal(250, CDbl(r.high_range), 5) : Assert.Equal(0.5, CDbl(r.hyst_B), 5)
    End Sub

    <Fact>
    Public Sub Hart_data_round_trip()
        SimDevice.Attach("HART_HEAD")
        ' hart_float and hart_int are shared arrays of 16 elements; they are sized again after the
        ' write so they are all zero before the read fills them.
        ReDim hart_device_block_comms.hart_float(15), hart_device_block_comms.hart_int(15)
        hart_device_block_comms.hart_float(6) = 3.8D : hart_device_block_comms.hart_int(5) = 4
        Assert.Equal(Globals.FT_ERRORS.FT_OK, hart_device_block_comms.Command_SET_HART_DATA("HART_HEAD", 1))
        ReDim hart_device_block_comms.hart_float(15), hart_device_block_comms.hart_int(15)
        Assert.Equal(Globals.FT_ERRORS.FT_OK, hart_device_block_comms.Command_READ_HART_DATA("HART_HEAD", 1))
        ' Three decimals only, since 3.8 is not exact in single precision (it is held as about
        ' 3.79999995).
        Assert.Equal(3.8, CDbl(hart_device_block_comms.hart_float(6)), 3) : Assert.Equal(4, hart_device_block_comms.hart_int(5))
    End Sub

    <Fact>
    Public Sub Modbus_reads_the_registers()
        SimDevice.Attach("MODCON")
        ' Bytes 24 and 25 hold 1 and 44, which taken high byte first give 1 * 256 + 44 = 300; the
        ' test expects that register in my_register(13).
        SimDevice.Memory(2 * 12) = 1 : SimDevice.Memory(2 * 12 + 1) = 44
        Assert.Equal(Globals.FT_ERRORS.FT_OK, modbus.Command_READ_VALNOTRA2000_CONFIG("MODCON", 1))
        Assert.Equal(300, modbus.my_register(13))
    End Sub

    <Fact>
    Public Sub Hid_screen_writes_and_reads_back_its_configuration()
        HIDDLLInterface.Attach("HID:0866")
        ' The dialog closer is started before the screen is shown and stopped in Finally, so that
        ' no dialog raised by the screen is left waiting during the test.
        StartTests.Start()
        Globals.loading = True
        Dim screen As New VALNOTRA1750()
        Dim closer As Timer = StartTests.DialogCloser()
        Try
            screen.Show()
            ' The Write button becomes enabled once the screen has found the HID unit; the test
            ' waits for that before touching the editor.
            Assert.True(StartTests.Pump(Function() screen.ToolStripButtonWrite.Enabled))
            screen.UpDownOut1High.Value = 18.25D
            screen.ToolStripButtonWrite.PerformClick()
            ' A condition that is never true lets Pump run out its limit, giving the write that
            ' long to finish before the read is started.
            StartTests.Pump(Function() False, 1000)
            ' The editor is moved off 18.25 before Read, so the wait after it only ends if Read
            ' brings 18.25 back from the unit.
            screen.UpDownOut1High.Value = 10D
            screen.ToolStripButtonRead.PerformClick()
            Assert.True(StartTests.Pump(Function() screen.UpDownOut1High.Value = 18.25D))
        Finally
            ' Clean-up runs even when an assert fails: the closer stops, the screen is disposed
            ' and the HID unit detached, so later tests start with neither.
            closer.Stop()
            screen.Dispose()
            HIDDLLInterface.Attach(Nothing)
        End Try
    End Sub

End Class
