''' <summary>
''' Gives the path of a shell folder named by its CSIDL number.
''' </summary>
Public Class specialfolder

    Public Enum CSIDL
        DESKTOP = &H0
        COMMON_APPDATA = &H23
    End Enum

    Public Function GetSpecialFolderLocation(ByVal folder As CSIDL) As String
        Select Case folder
            Case CSIDL.DESKTOP
                Return Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            Case Else
                Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        End Select
    End Function

End Class
