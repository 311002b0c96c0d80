' Stand-in for the third-party updater library DotNetUpdater (not to be had here): only the members
' Welcome calls, doing their work with the framework's own web client.
Imports System.IO
Imports System.Net

Namespace DotNetUpdater

    Public Class updater

        ''' <summary>True when the update server's host answers.</summary>
        Public Function checkinternetconn() As Boolean
            Return Globals.CheckForInternetConnection()
        End Function

        ''' <summary>Reads the latest version ("d.d.d.d") from url; True when it is newer than version.</summary>
        Public Function checkupdate(ByVal url As String, ByVal version As String) As Boolean
            Try
                Using client As New WebClient()
                    Dim latest As Version = New Version(client.DownloadString(url).Trim())
                    Return latest > New Version(version)
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Downloads the installer at url into the temp folder and starts it.</summary>
        Public Sub getupdate(ByVal url As String)
            Dim target As String = Path.Combine(Path.GetTempPath(), Path.GetFileName(New Uri(url).LocalPath))
            Using client As New WebClient()
                client.DownloadFile(url, target)
            End Using
            Process.Start(target)
        End Sub

    End Class

End Namespace
