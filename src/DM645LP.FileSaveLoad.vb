' Saves and restores the DM645LP editor settings as XML, either in a fixed quick slot under the
' common application data folder or in a file the user picks. Each save handler first copies the
' write editor into DeviceData, then calls Save_DM645LP_Xml. Each load handler calls
' get_DM645LP_xml to fill DeviceData and then write_config_to_write_editor to show it. Both XML
' routines share quick_path for the slot location, and Globals.config_apppath as the file name the
' Welcome form's dialogs open on. The model name passed as filename_quick is both the slot file
' name and the TYPE tag that a load must match.
Imports System.IO

Partial Public Class DM645LP
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.Click
        MessageBox.Show("For additional help please refer to suppliers web site for the latest issue data sheet and user manual. Web site address is printed on the product label.")
    End Sub

    ''' <summary>
    ''' The write editor is copied into the configuration before saving, so the slot holds what is on
    ''' screen.
    ''' </summary>
    Private Sub ToolStripButton1WorkingSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingSave.Click
        ' The quick-load button turns red as soon as a quick save starts, whether or not the save
        ' then succeeds.
        ToolStripButton1WorkingLoad.ForeColor = System.Drawing.Color.Red
        Me.Cursor = Cursors.WaitCursor
        Call write_editor_to_config()
        Call Save_DM645LP_Xml(True, "DM645LP")
        Me.Cursor = Cursors.Default
        ' The warning is shown after every save or load here, including a cancelled dialog or a
        ' failed read.
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ToolStripButton1WorkingLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1WorkingLoad.Click
        Me.Cursor = Cursors.WaitCursor
        Call get_DM645LP_xml(True, "DM645LP")
        ' This runs even when the load stops early (empty slot, cancelled dialog, another model's
        ' file), so the editor then shows DeviceData unchanged.
        Call write_config_to_write_editor()
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ToolStripButtonFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileSave.Click
        Me.Cursor = Cursors.WaitCursor
        write_editor_to_config()
        Save_DM645LP_Xml(False, "DM645LP")
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    Private Sub ToolStripButtonFileLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFileLoad.Click
        Me.Cursor = Cursors.WaitCursor
        ' Same pair of calls as the quick load; the editor is refreshed whether or not the file
        ' was read.
        get_DM645LP_xml(False, "DM645LP") : write_config_to_write_editor()
        Me.Cursor = Cursors.Default
        ToolStripWarning.Visible = True
    End Sub

    ''' <summary>
    ''' Builds the slot path from the common application data folder and the supplier name, e.g.
    ''' "DM645LP" gives ...\USB Speed Link Data\USB_Link\quick\DM645LP.xml. The folder is not
    ''' created here.
    ''' </summary>
    Private Function quick_path(ByVal filename_quick As String) As String
        Dim special As New specialfolder
        Return special.GetSpecialFolderLocation(specialfolder.CSIDL.COMMON_APPDATA) & "\" & Customise.Supplier_Name & "\USB Speed Link Data\USB_Link\quick\" & filename_quick & ".xml"
    End Function

    ''' <summary>
    ''' Writes the write editor's fields of DeviceData to the quick slot filename_quick, or to a file
    ''' the user picks when quick is False (cancelling writes nothing). TYPE holds filename_quick.
    ''' </summary>
    Sub Save_DM645LP_Xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' The quick path is computed in both cases and is replaced by the dialog's choice when
        ' quick is False.
        Dim file_name As String = quick_path(filename_quick)
        If quick = False Then
            Welcome.SaveFileDialog.Title = "Save File"
            Welcome.SaveFileDialog.Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
            ' Globals.config_apppath carries the last chosen file between saves and loads, so both
            ' dialogs open on it.
            Welcome.SaveFileDialog.FileName = Globals.config_apppath
            Welcome.SaveFileDialog.FilterIndex = 2
            Welcome.SaveFileDialog.RestoreDirectory = True
            ' Cancelling leaves config_apppath and any existing file untouched.
            If Welcome.SaveFileDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                MessageBox.Show("File save abandoned")
                Exit Sub
            End If
            file_name = Welcome.SaveFileDialog.FileName
            Globals.config_apppath = file_name
        End If
        Try
            ' get_DM645LP_xml reads back these same element names under DataSet/MODEL/TYPE and
            ' DataSet/CONFIG, so a rename must be made in both.
            Dim doc As New XDocument(New XElement("DataSet",
                New XElement("MODEL", New XElement("TYPE", filename_quick)),
                New XElement("CONFIG",
                    New XElement("DP", DeviceData.config_byte_3), New XElement("UNITS", DeviceData.config_byte_4),
                    New XElement("STRING_UNITS", DeviceData.config_byte_5), New XElement("FIXED_UNITS", DeviceData.config_byte_6),
                    New XElement("MATHS", DeviceData.config_byte_8), New XElement("FILTER", DeviceData.config_byte_9),
                    New XElement("LOW", DeviceData.config_float_0), New XElement("HIGH", DeviceData.config_float_1),
                    New XElement("CUSTOM_UNITS", DeviceData.config_string_2))))
            doc.Save(file_name)
        Catch ex As Exception
            ' Any exception from building or saving the document ends here, including a quick
            ' folder that does not exist yet; nothing is retried.
            MessageBox.Show("Save did not work")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the write editor's fields of DeviceData from the quick slot filename_quick, or from a
    ''' file the user picks when quick is False; only a file whose TYPE is filename_quick is loaded.
    ''' </summary>
    Public Sub get_DM645LP_xml(ByVal quick As Boolean, ByVal filename_quick As String)
        ' A quick load needs the slot file to exist already; no dialog is offered.
        Dim path_to_xml As String = quick_path(filename_quick)
        If quick = True Then
            If File.Exists(path_to_xml) = False Then
                MessageBox.Show("Memory is empty.")
                Exit Sub
            End If
        Else
            With Welcome.LoadFileDialog
                .Title = "Open Existing File"
                .FileName = Globals.config_apppath
                .Filter = "All files (*.xml)|*.xml|All files (*.xml)|*.xml"
                .FilterIndex = 2
                .RestoreDirectory = True
                ' A cancelled open dialog returns without a message, unlike the save path.
                If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                path_to_xml = .FileName
                Globals.config_apppath = .FileName
            End With
        End If
        Try
            Dim data As XElement = XDocument.Load(path_to_xml).Root
            ' A file of another model exits silently and leaves DeviceData as it was; a missing
            ' MODEL or TYPE element throws and is caught below.
            If data.Element("MODEL").Element("TYPE").Value <> filename_quick Then Exit Sub
            Dim config As XElement = data.Element("CONFIG")
            ' Explicit XElement casts throw when an element is missing or not numeric. Fields are
            ' assigned in order, so a failure part way leaves the earlier fields already loaded.
            DeviceData.config_byte_3 = CType(config.Element("DP"), Integer)
            DeviceData.config_byte_4 = CType(config.Element("UNITS"), Integer)
            DeviceData.config_byte_5 = CType(config.Element("STRING_UNITS"), Integer)
            DeviceData.config_byte_6 = CType(config.Element("FIXED_UNITS"), Integer)
            DeviceData.config_byte_8 = CType(config.Element("MATHS"), Integer)
            DeviceData.config_byte_9 = CType(config.Element("FILTER"), Integer)
            DeviceData.config_float_0 = CType(config.Element("LOW"), Decimal)
            DeviceData.config_float_1 = CType(config.Element("HIGH"), Decimal)
            ' CUSTOM_UNITS is taken as raw text; a missing element throws here like the others.
            DeviceData.config_string_2 = config.Element("CUSTOM_UNITS").Value
        Catch ex As Exception
            MessageBox.Show("Read failed, memory may be empty")
        End Try
    End Sub

End Class
