' Keeps the two relays' settings panels in step with the chosen relay actions and with the
' DM600_config.floats values. Each threshold has a Celsius control and a Fahrenheit twin: a change
' to either one converts and writes the other, then stores the Celsius value in a fixed floats
' slot and shows ToolStripWarning. The shared loading flag stops those cross-writes from
' re-running the partner's handler in a loop. The band handlers first call SortBands_A or
' SortBands_B so the low band never exceeds the high band, and check_range_config chooses which
' fields appear for each action index. The title boxes filter keystrokes, and a button sends the
' latched-relay reset command.
Partial Public Class DM670TM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps each action index to a layout. 0 hides the panel, 1–4 show a single set point, 5–6 show
    ''' a window, 7–10 show a latched set point and 11–12 show a latched window. The latched modes
    ''' hide the dead band and zero it. Relay A has no branch above 12, so its controls are left as
    ''' they were. Nothing runs while loading is True.
    ''' </summary>
    Private Sub check_range_config()
        'check ranges and set up form
        If loading = False Then


            'relay A
            If cboRelay_A_Action.SelectedIndex = 0 Then
                ' Only the panel is hidden; the fields inside it keep their last visibility and
                ' values.
                PanelrelayA.Visible = False
            ElseIf cboRelay_A_Action.SelectedIndex = 1 Or cboRelay_A_Action.SelectedIndex = 2 Or cboRelay_A_Action.SelectedIndex = 3 Or cboRelay_A_Action.SelectedIndex = 4 Then 'Setpoint
                ' Set-point layout uses one value pair and the dead band. The high/low pair is
                ' hidden and the second label is blanked.
                SetPoint_A.Visible = True
                SetPoint_A_F.Visible = True
                HighBand_A.Visible = False
                HighBand_A_F.Visible = False
                LowBand_A.Visible = False
                LowBand_A_F.Visible = False
                lblHighBandA.Text = ""
                lblSetpointA.Text = "Set Point :"

                lblDeadBandA.Visible = True
                DeadBand_A.Visible = True
                DeadBand_A_F.Visible = True


            ElseIf cboRelay_A_Action.SelectedIndex = 5 Or cboRelay_A_Action.SelectedIndex = 6 Then 'Window
                ' A window layout reuses the labels. lblSetpointA, beside the first pair, reads
                ' "High Band :", and lblHighBandA reads "Low Band :".
                SetPoint_A.Visible = False
                SetPoint_A_F.Visible = False
                HighBand_A.Visible = True
                HighBand_A_F.Visible = True
                LowBand_A.Visible = True
                LowBand_A_F.Visible = True

                lblHighBandA.Text = "Low Band :"
                lblSetpointA.Text = "High Band :"

                lblDeadBandA.Visible = True
                DeadBand_A.Visible = True
                DeadBand_A_F.Visible = True


            ElseIf cboRelay_A_Action.SelectedIndex = 7 Or cboRelay_A_Action.SelectedIndex = 8 Or cboRelay_A_Action.SelectedIndex = 9 Or cboRelay_A_Action.SelectedIndex = 10 Then 'latched Setpoint
                SetPoint_A.Visible = True
                SetPoint_A_F.Visible = True
                HighBand_A.Visible = False
                HighBand_A_F.Visible = False
                LowBand_A.Visible = False
                LowBand_A_F.Visible = False
                lblHighBandA.Text = ""
                lblSetpointA.Text = "Set Point :"

                ' In the latched modes the dead band is hidden and forced to 0, so the device gets
                ' no hysteresis value left over from an earlier mode.
                lblDeadBandA.Visible = False
                DeadBand_A.Visible = False
                DeadBand_A_F.Visible = False
                ' Because loading is False here, zeroing the Fahrenheit control raises
                ' DeadBand_F_ValueChanged. That handler sets DeadBand_A to 0 and floats(5) to 0,
                ' so one write clears both units.
                DeadBand_A_F.Value = 0
            ElseIf cboRelay_A_Action.SelectedIndex = 11 Or cboRelay_A_Action.SelectedIndex = 12 Then 'latched window
                SetPoint_A.Visible = False
                SetPoint_A_F.Visible = False
                HighBand_A.Visible = True
                HighBand_A_F.Visible = True
                LowBand_A.Visible = True
                LowBand_A_F.Visible = True

                lblHighBandA.Text = "Low Band :"
                lblSetpointA.Text = "High Band :"

                lblDeadBandA.Visible = False
                DeadBand_A.Visible = False
                DeadBand_A_F.Visible = False
                ' Each of these zeroing writes also runs its ValueChanged handler, which stores 0
                ' in floats(5) and shows ToolStripWarning.
                DeadBand_A.Value = 0
                DeadBand_A_F.Value = 0
            End If
        End If


        '**************************************************************************
        'relay B
        If loading = False Then
            ' The unit labels are shown again on every pass, because the index 13 branch below
            ' hides them.
            lblRely2Cel.Visible = True
            lblRely2Fah.Visible = True


            ' Relay B has an extra index, 13. It first falls into the hide branch and is then
            ' re-shown with every field and label hidden, which leaves an empty panel.
            If cboRelay_B_Action.SelectedIndex = 0 Or cboRelay_B_Action.SelectedIndex = 13 Then
                Panelrelayb.Visible = False

                If cboRelay_B_Action.SelectedIndex = 13 Then
                    Panelrelayb.Visible = True
                    SetPoint_b.Visible = False
                    SetPoint_B_F.Visible = False
                    lblSetpointb.Text = ""
                    lblHighBandb.Text = ""
                    lblDeadBandb.Visible = False
                    HighBand_B.Visible = False
                    HighBand_B_F.Visible = False
                    LowBand_B.Visible = False
                    LowBand_B_F.Visible = False
                    DeadBand_B.Visible = False
                    DeadBand_B_F.Visible = False
                    lblRely2Cel.Visible = False
                    lblRely2Fah.Visible = False
                End If

            ElseIf cboRelay_B_Action.SelectedIndex = 1 Or cboRelay_B_Action.SelectedIndex = 2 Or cboRelay_B_Action.SelectedIndex = 3 Or cboRelay_B_Action.SelectedIndex = 4 Then 'Setpoint

                ' Relay B mirrors relay A's index ranges and layouts exactly. Only the controls
                ' and the floats slots differ (8–11 instead of 4–7).
                SetPoint_b.Visible = True
                SetPoint_B_F.Visible = True
                HighBand_B.Visible = False
                HighBand_B_F.Visible = False
                LowBand_B.Visible = False
                LowBand_B_F.Visible = False
                lblHighBandb.Text = ""
                lblSetpointb.Text = "Set Point :"

                lblDeadBandb.Visible = True
                DeadBand_B.Visible = True
                DeadBand_B_F.Visible = True

            ElseIf cboRelay_B_Action.SelectedIndex = 5 Or cboRelay_B_Action.SelectedIndex = 6 Then 'Window

                SetPoint_b.Visible = False
                SetPoint_B_F.Visible = False
                HighBand_B.Visible = True
                HighBand_B_F.Visible = True
                LowBand_B.Visible = True
                LowBand_B_F.Visible = True

                ' As for relay A, the window labels are swapped onto the existing captions.
                lblHighBandb.Text = "Low Band :"
                lblSetpointb.Text = "High Band :"

                lblDeadBandb.Visible = True
                DeadBand_B.Visible = True
                DeadBand_B_F.Visible = True

            ElseIf cboRelay_B_Action.SelectedIndex = 7 Or cboRelay_B_Action.SelectedIndex = 8 Or cboRelay_B_Action.SelectedIndex = 9 Or cboRelay_B_Action.SelectedIndex = 10 Then 'latched Setpoint

                SetPoint_b.Visible = True
                SetPoint_B_F.Visible = True
                HighBand_B.Visible = False
                HighBand_B_F.Visible = False
                LowBand_B.Visible = False
                LowBand_B_F.Visible = False
                lblHighBandb.Text = ""
                lblSetpointb.Text = "Set Point :"

                ' The latched set point zeroes only the Fahrenheit dead band. Its handler then
                ' zeroes DeadBand_B and floats(9).
                lblDeadBandb.Visible = False
                DeadBand_B.Visible = False
                DeadBand_B_F.Visible = False
                DeadBand_B_F.Value = 0

            ElseIf cboRelay_B_Action.SelectedIndex = 11 Or cboRelay_B_Action.SelectedIndex = 12 Then 'latched window

                SetPoint_b.Visible = False
                SetPoint_B_F.Visible = False
                HighBand_B.Visible = True
                HighBand_B_F.Visible = True
                LowBand_B.Visible = True
                LowBand_B_F.Visible = True

                lblHighBandb.Text = "Low Band :"
                lblSetpointb.Text = "High Band :"

                lblDeadBandb.Visible = False
                DeadBand_B.Visible = False
                DeadBand_B_F.Visible = False
                DeadBand_B.Value = 0
                DeadBand_B_F.Value = 0
            End If
        End If


    End Sub

    ''' <summary>
    ''' Celsius high band of relay A. The pair is reordered first, then the Fahrenheit twin is
    ''' written as C×1.8+32, e.g. 25 → 77. The result goes to floats(7).
    ''' </summary>
    Private Sub HighBand_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighBand_A.ValueChanged
        If loading = False Then
            ' SortBands_A leaves loading set to True. The next two lines keep it True during the
            ' twin write and then clear it, so this handler restores normal event handling.
            SortBands_A(1)
            loading = True
            ' Decimal times Double gives a Double, which is converted back on assignment.
            HighBand_A_F.Value = (CDbl(HighBand_A.Value) * 1.8) + 32
            loading = False
            ' Slot 7 holds relay A's high band in Celsius. The sort's case 1 has already stored
            ' the low band in slot 6.
            DM600_config.floats(7) = HighBand_A.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Celsius low band of relay A. It follows the same sort, convert and store path as the high
    ''' band, but writes both slots because the sort's case 2 stores neither.
    ''' </summary>
    Private Sub LowBand_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowBand_A.ValueChanged
        If loading = False Then
            SortBands_A(2)
            loading = True
            LowBand_A_F.Value = (LowBand_A.Value * 1.8) + 32
            loading = False
            DM600_config.floats(6) = LowBand_A.Value
            DM600_config.floats(7) = HighBand_A.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Puts relay A's band pair in order so Low ≤ High. Both Celsius values are copied into a
    ''' two-element array and sorted ascending; the Fahrenheit values are handled the same way. For
    ''' cases 1 and 2 (Celsius edits), the sorted Celsius pair is written back and the Fahrenheit
    ''' controls are recomputed. For cases 3 and 4 (Fahrenheit edits), the sorted Fahrenheit pair is
    ''' written back and the Celsius values are derived. Example: High 10 and Low 30 become Low 10
    ''' and High 30.
    ''' </summary>
    Private Sub SortBands_A(ByVal ComboSelection As Integer)
        ' Raising loading first makes every control write below return early from its own handler
        ' instead of recursing into another sort.
        loading = True
        Dim ca(0 To 1) As Decimal
        Dim cf(0 To 1) As Decimal
        Dim dH As Decimal = HighBand_A.Value
        Dim dL As Decimal = LowBand_A.Value
        Dim dFH As Decimal = HighBand_A_F.Value
        Dim dFL As Decimal = LowBand_A_F.Value

        ca(0) = dH
        ca(1) = dL

        cf(0) = dFH
        cf(1) = dFL

        ' Array.Sort orders ascending, so index 0 is always the smaller value whichever control
        ' held it.
        Array.Sort(Of Decimal)(ca)
        Array.Sort(Of Decimal)(cf)

        If ComboSelection = 1 Then 'cel from high

            LowBand_A.Value = ca(0)
            HighBand_A.Value = ca(1)
            LowBand_A_F.Value = (LowBand_A.Value * 1.8) + 32
            HighBand_A_F.Value = (HighBand_A.Value * 1.8) + 32
            DM600_config.floats(6) = LowBand_A.Value

        ElseIf ComboSelection = 2 Then 'cel from low
            LowBand_A.Value = ca(0)
            HighBand_A.Value = ca(1)
            LowBand_A_F.Value = (LowBand_A.Value * 1.8) + 32
            HighBand_A_F.Value = (HighBand_A.Value * 1.8) + 32

        ElseIf ComboSelection = 3 Then 'fah from high
            LowBand_A_F.Value = cf(0)
            HighBand_A_F.Value = cf(1)
            ' F→C is (F−32)×5/9, formatted to two decimals and converted from that string back to
            ' Decimal. For example, 100 gives 37.777… → "0037.78" → 37.78.
            LowBand_A.Value = Format(((LowBand_A_F.Value - 32) * 5) / 9, "#0000.00")
            HighBand_A.Value = Format(((LowBand_A_F.Value - 32) * 5) / 9, "#0000.00")

        ElseIf ComboSelection = 4 Then 'fah from low
            LowBand_A_F.Value = cf(0)
            HighBand_A_F.Value = cf(1)
            LowBand_A.Value = Format(((LowBand_A_F.Value - 32) * 5) / 9, "#0000.00")
            HighBand_A.Value = Format(((HighBand_A_F.Value - 32) * 5) / 9, "#0000.00")

        End If

        ' The flag is still True on return. Each caller sets loading False itself after its own
        ' conversion.
        loading = True

    End Sub

    ''' <summary>
    ''' Relay A set point in Celsius. It mirrors the value into Fahrenheit (C×1.8+32) under loading
    ''' and stores it in floats(4).
    ''' </summary>
    Private Sub SetPoint_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetPoint_A.ValueChanged
        If loading = False Then
            loading = True
            SetPoint_A_F.Value = (SetPoint_A.Value * 1.8) + 32
            loading = False
            DM600_config.floats(4) = SetPoint_A.Value


            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A dead band is a temperature difference, so only the 1.8 scale applies, with no +32 offset.
    ''' For example, 5 °C becomes 9 °F. It is stored in floats(5).
    ''' </summary>
    Private Sub DeadBand_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeadBand_A.ValueChanged
        If loading = False Then
            loading = True
            DeadBand_A_F.Value = (DeadBand_A.Value * 1.8)
            loading = False
            DM600_config.floats(5) = DeadBand_A.Value


            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Fahrenheit high band of relay A. The sort runs first with case 3, then the Celsius high band
    ''' is recomputed from the sorted Fahrenheit value. Both slots 6 and 7 are refreshed.
    ''' </summary>
    Private Sub HighBand_F_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighBand_A_F.ValueChanged
        If loading = False Then
            loading = True
            SortBands_A(3) 'sorts and updates from high

            HighBand_A.Value = Format(((HighBand_A_F.Value - 32) * 5) / 9, "#0000.00")
            loading = False
            DM600_config.floats(7) = HighBand_A.Value
            DM600_config.floats(6) = LowBand_A.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A Fahrenheit set point edit is converted to Celsius with two decimals. Only the Celsius
    ''' value is stored, so floats(4) stays in Celsius whichever box was edited.
    ''' </summary>
    Private Sub SetPoint_F_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetPoint_A_F.ValueChanged
        If loading = False Then
            loading = True
            SetPoint_A.Value = Format(((SetPoint_A_F.Value - 32) * 5) / 9, "#0000.00")
            loading = False
            DM600_config.floats(4) = SetPoint_A.Value


            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Fahrenheit low band of relay A. The pair is sorted with case 4, then the Celsius low band is
    ''' recomputed and both band slots are stored.
    ''' </summary>
    Private Sub LowBand_F_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowBand_A_F.ValueChanged
        If loading = False Then
            SortBands_A(4)
            loading = True
            LowBand_A.Value = Format(((LowBand_A_F.Value - 32) * 5) / 9, "#0000.00")
            loading = False
            DM600_config.floats(6) = LowBand_A.Value
            DM600_config.floats(7) = HighBand_A.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub DeadBand_F_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeadBand_A_F.ValueChanged
        If loading = False Then
            loading = True
            ' Inverse of the dead-band scale, ×5/9 with no offset, rounded to one decimal. For
            ' example, 10 °F → 5.555… → 5.6.
            DeadBand_A.Value = Format((DeadBand_A_F.Value * 5) / 9, "#0000.0")
            loading = False
            DM600_config.floats(5) = DeadBand_A.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Applies a new relay B action. The panel is shown for any non-zero index, and then
    ''' check_range_config picks the field layout. That step can hide the panel's contents again
    ''' (index 13).
    ''' </summary>
    Private Sub cboRelay_B_Action_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRelay_B_Action.SelectedIndexChanged

        ' The panel toggle is skipped during loading, but the layout call and the warning below
        ' run either way.
        If loading = False Then
            If cboRelay_B_Action.SelectedIndex = 0 Then
                Panelrelayb.Visible = False

            Else
                Panelrelayb.Visible = True

            End If
            ToolStripWarning.Visible = True
        End If
        check_range_config()
        ToolStripWarning.Visible = True
        changediagramsrlya()
        changediagramsrlyb()

    End Sub

    ''' <summary>
    ''' Relay B set point in Celsius. It converts to Fahrenheit under loading and stores the value
    ''' in floats(8).
    ''' </summary>
    Private Sub SetPoint_b_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetPoint_b.ValueChanged
        If loading = False Then
            loading = True
            SetPoint_B_F.Value = (SetPoint_b.Value * 1.8) + 32
            loading = False
            DM600_config.floats(8) = SetPoint_b.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Fahrenheit set point of relay B. It is converted to Celsius with two decimals, and floats(8)
    ''' gets the Celsius value.
    ''' </summary>
    Private Sub SetPoint_B_F_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetPoint_B_F.ValueChanged
        If loading = False Then
            loading = True
            SetPoint_b.Value = Format(((SetPoint_B_F.Value - 32) * 5) / 9, "#0000.00")
            loading = False
            DM600_config.floats(8) = SetPoint_b.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Celsius high band of relay B. It is sorted with case 1, then the Fahrenheit twin is written
    ''' and floats(11) is stored. The sort has already stored floats(10).
    ''' </summary>
    Private Sub HighBand_B_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighBand_B.ValueChanged
        If loading = False Then
            SortBands_B(1)
            loading = True
            HighBand_B_F.Value = (CDbl(HighBand_B.Value) * 1.8) + 32
            loading = False
            DM600_config.floats(11) = HighBand_B.Value


            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Fahrenheit high band of relay B. It is sorted with case 3 while loading is still False, and
    ''' each Celsius write inside the sort returns early because the sort raised the flag.
    ''' </summary>
    Private Sub HighBand_B_F_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HighBand_B_F.ValueChanged
        If loading = False Then
            SortBands_B(3)
            loading = True
            HighBand_B.Value = Format(((HighBand_B_F.Value - 32) * 5) / 9, "#0000.00")
            loading = False
            DM600_config.floats(11) = HighBand_B.Value
            DM600_config.floats(10) = LowBand_B.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Celsius low band of relay B. Case 2 of the sort stores nothing, so both slots 10 and 11 are
    ''' written here.
    ''' </summary>
    Private Sub LowBand_B_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowBand_B.ValueChanged
        If loading = False Then
            SortBands_B(2)
            loading = True
            LowBand_B_F.Value = (LowBand_B.Value * 1.8) + 32
            loading = False
            DM600_config.floats(10) = LowBand_B.Value
            DM600_config.floats(11) = HighBand_B.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same ordering procedure as SortBands_A, applied to relay B's controls. It also leaves
    ''' loading True for the caller to clear.
    ''' </summary>
    Private Sub SortBands_B(ByVal ComboSelection As Integer)
        loading = True
        Dim ca(0 To 1) As Decimal
        Dim cf(0 To 1) As Decimal
        Dim dH As Decimal = HighBand_B.Value
        Dim dL As Decimal = LowBand_B.Value
        Dim dFH As Decimal = HighBand_B_F.Value
        Dim dFL As Decimal = LowBand_B_F.Value

        ca(0) = dH
        ca(1) = dL

        cf(0) = dFH
        cf(1) = dFL

        Array.Sort(Of Decimal)(ca)
        Array.Sort(Of Decimal)(cf)

        ' Example for case 1: High 40 and Low 20 already sorted stay as they are, and the
        ' Fahrenheit pair becomes 68 and 104.
        If ComboSelection = 1 Then 'cel from high

            LowBand_B.Value = ca(0)
            HighBand_B.Value = ca(1)
            LowBand_B_F.Value = (LowBand_B.Value * 1.8) + 32
            HighBand_B_F.Value = (HighBand_B.Value * 1.8) + 32
            DM600_config.floats(10) = LowBand_B.Value

        ElseIf ComboSelection = 2 Then 'cel from low
            LowBand_B.Value = ca(0)
            HighBand_B.Value = ca(1)
            LowBand_B_F.Value = (LowBand_B.Value * 1.8) + 32
            HighBand_B_F.Value = (HighBand_B.Value * 1.8) + 32

        ElseIf ComboSelection = 3 Then 'fah from high
            ' Cases 3 and 4 recompute both Celsius values from the sorted Fahrenheit pair, each
            ' rounded to two decimals.
            LowBand_B_F.Value = cf(0)
            HighBand_B_F.Value = cf(1)
            LowBand_B.Value = Format(((LowBand_B_F.Value - 32) * 5) / 9, "#0000.00")
            HighBand_B.Value = Format(((HighBand_B_F.Value - 32) * 5) / 9, "#0000.00")

        ElseIf ComboSelection = 4 Then 'fah from low
            LowBand_B_F.Value = cf(0)
            HighBand_B_F.Value = cf(1)
            LowBand_B.Value = Format(((LowBand_B_F.Value - 32) * 5) / 9, "#0000.00")
            HighBand_B.Value = Format(((HighBand_B_F.Value - 32) * 5) / 9, "#0000.00")

        End If

        loading = True

    End Sub

    ''' <summary>
    ''' Fahrenheit low band of relay B. It is sorted with case 4, then the Celsius low band is
    ''' converted and both band slots are stored.
    ''' </summary>
    Private Sub LowBand_B_F_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LowBand_B_F.ValueChanged
        If loading = False Then
            SortBands_B(4)
            loading = True
            LowBand_B.Value = Format(((LowBand_B_F.Value - 32) * 5) / 9, "#0000.00")
            loading = False
            DM600_config.floats(10) = LowBand_B.Value
            DM600_config.floats(11) = HighBand_B.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Relay B dead band in Celsius. It is scaled by 1.8 with no offset and stored in floats(9).
    ''' </summary>
    Private Sub DeadBand_B_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeadBand_B.ValueChanged
        If loading = False Then
            loading = True
            DeadBand_B_F.Value = (DeadBand_B.Value * 1.8)
            loading = False
            DM600_config.floats(9) = DeadBand_B.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    Private Sub DeadBand_B_F_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeadBand_B_F.ParentChanged

    End Sub


    ''' <summary>
    ''' Fahrenheit dead band of relay B. It is converted with ×5/9 to one decimal and stored in
    ''' Celsius in floats(9).
    ''' </summary>
    Private Sub DeadBand_B_F_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeadBand_B_F.ValueChanged
        If loading = False Then
            loading = True
            DeadBand_B.Value = Format((DeadBand_B_F.Value * 5) / 9, "#0000.0")
            loading = False
            DM600_config.floats(9) = DeadBand_B.Value

            ToolStripWarning.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Filters typed characters for the relay A title. Setting e.Handled to True discards the key.
    ''' Allowed keys are backspace, codes 47 through "9" ("/" and the digits), upper- and lower-case
    ''' letters, the listed punctuation, and the null, 20, 32 and 127 codes. Every other character
    ''' is dropped.
    ''' </summary>
    Private Sub RelayA_title_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RelayA_title.KeyPress
        ' Backspace leaves e.Handled at its default of False, so the key still reaches the text
        ' box.
        If Asc(e.KeyChar) = Keys.Back Then

            'Do Nothing
        ElseIf Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
        Else
            If Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
                e.Handled = False
            Else
                If Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
                    e.Handled = False
                Else
                    ' This is the final accept list. Anything not matched here is blocked by the
                    ' Else branch.
                    If (Asc(e.KeyChar) = Asc("-")) Or (Asc(e.KeyChar) = Asc(":")) Or (Asc(e.KeyChar) = Asc("_")) Or (Asc(e.KeyChar) = Asc("\")) Or (Asc(e.KeyChar) = Asc(vbNullChar)) Or (Asc(e.KeyChar) = 20) Or (Asc(e.KeyChar) = 32) Or (Asc(e.KeyChar) = 127) Then
                        e.Handled = False
                    Else
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same keystroke filter as RelayA_title_KeyPress, applied to the relay B title box.
    ''' </summary>
    Private Sub RelayB_Title_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RelayB_Title.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then

            'Do Nothing
        ElseIf Asc(e.KeyChar) >= 47 And Asc(e.KeyChar) <= Asc("9") Then
            e.Handled = False
        Else
            If Asc(e.KeyChar) >= Asc("A") And Asc(e.KeyChar) <= Asc("Z") Then
                e.Handled = False
            Else
                If Asc(e.KeyChar) >= Asc("a") And Asc(e.KeyChar) <= Asc("z") Then
                    e.Handled = False
                Else
                    If (Asc(e.KeyChar) = Asc("-")) Or (Asc(e.KeyChar) = Asc(":")) Or (Asc(e.KeyChar) = Asc("_")) Or (Asc(e.KeyChar) = Asc("\")) Or (Asc(e.KeyChar) = Asc(vbNullChar)) Or (Asc(e.KeyChar) = 20) Or (Asc(e.KeyChar) = 32) Or (Asc(e.KeyChar) = 127) Then
                        e.Handled = False
                    Else
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the clear-latched-relays command to the device identified by dserial. A message box
    ''' appears if the result is anything other than FT_OK.
    ''' </summary>
    Private Sub ResetLatchedRelays_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetLatchedRelays.Click

        ' Timer1 is stopped so its Tick handler cannot run while the command is in progress. It is
        ' re-enabled afterwards whether or not the command succeeded.
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim st As FT_ERRORS
        st = Command_CLR_DM600_LATCHED_RELAYS(dserial, 0)
        ' FT_OK is the only status treated as success. Any other FT_ERRORS value shows the failure
        ' message.
        If st <> FT_ERRORS.FT_OK Then
            MsgBox("Reset Latched Relays did not work")
        End If
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default

        Exit Sub
        MsgBox("Reset Latched Relays did not work")
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Resume Next
    End Sub


End Class
