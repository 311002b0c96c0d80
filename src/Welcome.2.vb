Imports System.IO

Partial Public Class Welcome
    Inherits System.Windows.Forms.Form

#Region "Load Event"
    Private Sub Welcome_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        For Each f As Form In My.Application.OpenForms.Cast(Of Form)().ToArray()
            f.Close()
        Next
    End Sub
#End Region
#Region "Check Connection and Check for available V No"
    Private Sub checkforupdate()

        If stuff.CheckForInternetConnection = True Then
            updater.checkinternetconn()
            updater.checkupdate("http://updates.example/files/Products/399.txt", Customise.Supplier_version)

            Dim Tempfolderpath As String
            Tempfolderpath = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Temp"
            My.Computer.Network.DownloadFile("http://updates.example/files/Products/399.txt", Tempfolderpath & "\SysaRexUpdateFile.txt")

            Dim sr As New StreamReader(Tempfolderpath & "\SysaRexUpdateFile.txt")
            Dim Latestversion As String
            Latestversion = sr.ReadToEnd()
            sr.Close()
            If File.Exists(Tempfolderpath & "\SysaRexUpdateFile.txt") Then
                File.Delete(Tempfolderpath & "\SysaRexUpdateFile.txt")
                Debug.Print("File Deleted")
            End If

            Dim ltotal As Double = CDbl(Latestversion.Substring(0, 1) & Latestversion.Substring(2, 1) & Latestversion.Substring(4, 1) & Latestversion.Substring(6, 1))
            Dim ccmptotal As Double = CDbl(Customise.Supplier_version.Substring(0, 1) & Customise.Supplier_version.Substring(2, 1) & Customise.Supplier_version.Substring(4, 1) & Customise.Supplier_version.Substring(6, 1))

            If ccmptotal < ltotal Then
                Debug.Print(CStr(3))
                Select Case MessageBox.Show("A newer version of the software is available. Would you like to update Speedlink?", "Update Available", MessageBoxButtons.YesNoCancel)
                    Case Windows.Forms.DialogResult.Cancel
                    Case Windows.Forms.DialogResult.No
                    Case Windows.Forms.DialogResult.Yes
                        updater.getupdate("http://updates.example/files/Products/253.exe")
                End Select
            Else
                'Update of program not available
            End If
        Else
            Debug.Print("NO CONNECTION - UNABLE TO CHECK CONNECTION")
        End If

    End Sub
#End Region

    Private Sub CheckIfLogSoftwareOpen()
        p = Process.GetProcessesByName("USB_Log_Link")

        If p.Count > 0 Then
            MessageBox.Show("Data Logging Software is running, Please close this before running this program. This will prevent communication issues.")
            p = Process.GetProcessesByName("USB_Log_Link")
            If p.Count > 0 Then
                Me.Close()
            End If
        End If
    End Sub

End Class
