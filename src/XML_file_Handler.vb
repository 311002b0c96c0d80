Partial Module XML_file_Handler

    '******************************************************************************************************
    Public DATA As Data_Structure

End Module
