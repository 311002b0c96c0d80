Imports System.IO

''' <summary>
''' Data logging: each call writes one CSV row to the log file of the model being read. The header
''' call (isHeader True) starts the file anew with the column titles.
''' </summary>
Public Module Logger

    Public Function LogFilePath(ByVal MODEL As String, ByVal Supplier As String) As String
        Dim special As New specialfolder
        Return Path.Combine(special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA), Supplier & "\USB Speed Link Data\Log\" & MODEL & ".csv")
    End Function

    Public Sub log(ByVal EventCount As String, ByVal Data_1 As String, ByVal Data_2 As String, ByVal Data_3 As String, ByVal Data_4 As String,
                   ByVal Data_5 As String, ByVal Data_6 As String, ByVal Data_7 As String, ByVal Data_8 As String, ByVal Data_9 As String,
                   ByVal Data_10 As String, ByVal isHeader As Boolean, ByVal MODEL As String, ByVal Supplier As String)
        Dim file As String = LogFilePath(MODEL, Supplier)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Dim stamp As String = If(isHeader, "Date/Time", DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"))
        Dim row As String = String.Join(",", {stamp, EventCount, Data_1, Data_2, Data_3, Data_4, Data_5, Data_6, Data_7, Data_8, Data_9, Data_10})
        Using w As New StreamWriter(file, Not isHeader)
            w.WriteLine(row)
        End Using
    End Sub

End Module
