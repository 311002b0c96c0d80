'Connection diagrams (wiring of every input and of the output) for the HART transmitters.
Public Class VALNOTRA315VALNOTRA1615ConnectionWizard

    Private Sub ConnectionWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListConnection.SelectedIndex = 0
    End Sub

    'Shows the diagram of the connection picked in the list (same order as the list items).
    Private Sub ListConnection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListConnection.SelectedIndexChanged
        Dim diagrams() As Image = {My.Resources.Resources._315ConDia2WireRTD, My.Resources.Resources._315ConDia3WireRTD, My.Resources.Resources._315ConDia4WireRTD, _
            My.Resources.Resources._315ConDiaTC, My.Resources.Resources._315ConDiamV, My.Resources.Resources._315ConDiaSlidewire, _
            My.Resources.Resources._315ConDiaDualRTD, My.Resources.Resources._315ConDiaDualTC, My.Resources.Resources._315ConDiaDualmV, My.Resources.Resources._315ConDiaOutput}
        If ListConnection.SelectedIndex >= 0 Then PictureDiagram.Image = diagrams(ListConnection.SelectedIndex)
    End Sub

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub
End Class
