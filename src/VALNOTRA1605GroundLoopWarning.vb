''' <summary>
''' Records, when OK is pressed, whether the ground loop warning should be suppressed for the
''' product code last stored in settings. That code picks one of five per-product alert flags, and
''' the checkbox state is written into that flag: ticking sets it True and unticking sets it back to
''' False.
''' </summary>
Public Class VALNOTRA1605GroundLoopWarning
    Dim productcode As String

    Private Sub ButOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOk.Click
        ' The code is read when OK is pressed, so it matches whatever value settings hold at that
        ' moment.
        Me.productcode = My.Settings.groundloopwarningproductcode 'Get Last Form Used
        If chkDontShowAgain.Checked Then
            ' A code that matches none of the five names leaves every alert flag unchanged,
            ' whichever way the checkbox is set.
            If productcode = "VALNOTRA1605P" Then
                My.Settings.VALNOTRA1605PAlert = True
            ElseIf productcode = "VALNOTRA1605TC" Then
                My.Settings.VALNOTRA1605TCAlert = True
            ElseIf productcode = "VALNOTRA1605TH" Then
                My.Settings.VALNOTRA1605THAlert = True
            ElseIf productcode = "VALNOTRA315" Then
                My.Settings.VALNOTRA315Alert = True
            ElseIf productcode = "VALNOTRA1615" Then
                My.Settings.VALNOTRA1615Alert = True
            End If
        Else
            If productcode = "VALNOTRA1605P" Then
                My.Settings.VALNOTRA1605PAlert = False
            ElseIf productcode = "VALNOTRA1605TC" Then
                My.Settings.VALNOTRA1605TCAlert = False
            ElseIf productcode = "VALNOTRA1605TH" Then
                My.Settings.VALNOTRA1605THAlert = False
            ElseIf productcode = "VALNOTRA315" Then
                My.Settings.VALNOTRA315Alert = False
            ElseIf productcode = "VALNOTRA1615" Then
                My.Settings.VALNOTRA1615Alert = False
            End If
        End If

        Me.Close()
    End Sub


    Private Sub VALNOTRA1605GroundLoopWarning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
