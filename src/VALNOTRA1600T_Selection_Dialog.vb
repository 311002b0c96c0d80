Public Class VALNOTRA1600T_Selection_Dialog

    Private Sub butBasic_Click(sender As System.Object, e As System.EventArgs) Handles butBasic.Click

        Me.Close()

        'call the main form and launch a form for selectable option
        Welcome.TemperatureConditionerToolStripMenuItem_Click(sender, New System.EventArgs())

    End Sub

    Private Sub butAdvanced_Click(sender As System.Object, e As System.EventArgs) Handles butAdvanced.Click

        ' Basic and advanced open the main window's temperature and process-signal conditioner
        ' screens.
        Me.Close()

        'call the main form and launch a form for selectable option
        Welcome.ProcessSignalConditionerToolStripMenuItem_Click(sender, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' On every load, captions built from VALNOTRA1600T_MODEL replace the designer text, without its
    ''' dash.
    ''' </summary>
    Private Sub VALNOTRA1600T_Selection_Dialog_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'load form name
        butBasic.Text = VALNOTRA1600T_MODEL & " Basic"
        butAdvanced.Text = VALNOTRA1600T_MODEL & " Advanced"

    End Sub

End Class
