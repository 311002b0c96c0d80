Public Class DM650ConnectionWizard

    ''' <summary>
    ''' Shows the diagram of the display whose ConnectionDiagramSelection setting the opening form
    ''' set to True (DM650RT sets the DM650LP one), then clears them all so the next form's choice
    ''' stands alone.
    ''' </summary>
    Private Sub DM650ConnectionWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Settings
            If .DM650HMConnectionDiagramSelection Then
                PictureBox1.Image = My.Resources.DM650HM_Connection_Diagram
            ElseIf .DM650LPConnectionDiagramSelection Then
                PictureBox1.Image = My.Resources.DM650LP_Connection_Diagram
            ElseIf .DM650PMConnectionDiagramSelection Then
                PictureBox1.Image = My.Resources.DM650PM_Connection_Diagram
            ElseIf .DM650TMConnectionDiagramSelection Then
                PictureBox1.Image = My.Resources.DM650TM_Connection_Diagram
            ElseIf .DM650VIConnectionDiagramSelection Then
                PictureBox1.Image = My.Resources.DM650VI_Connection_Diagram
            Else
                PictureBox1.Image = My.Resources.dm650connectiondiagram
            End If
            .DM650HMConnectionDiagramSelection = False
            .DM650LPConnectionDiagramSelection = False
            .DM650PMConnectionDiagramSelection = False
            .DM650TMConnectionDiagramSelection = False
            .DM650VIConnectionDiagramSelection = False
        End With
    End Sub

End Class
