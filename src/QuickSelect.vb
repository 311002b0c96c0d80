''' <summary>
''' Builds a product picker from the on/off switches in Customise, shows a description for the
''' chosen model, and opens that model's setup form. On load, a two-level tree is built with
''' category captions as roots and model strings as leaves. Selecting a node copies its text into
''' LblSelectedItem, which triggers the TextChanged handler to fill LblSelectedDescription. The
''' button reads the same label text to pick a form, sets the shared globals SELECTED_MODEL,
''' SELECTED_MODEL_DESCRIPTION and loading, closes this form and shows the chosen one modally. Each
''' leaf text must therefore match, character for character, the strings compared in both handlers,
''' including the " Process Mode" and " Temperature Mode" suffixes.
''' </summary>
Public Class QuickSelect

    ''' <summary>
    ''' Selecting any node puts either a blank or the node's exact text into the label, and that
    ''' text is the only key the other two handlers use. Selecting a category root blanks the label,
    ''' which in turn clears the description.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' These five literals must stay identical to the root captions added in QuickSelect_Load.
        ' If a caption is renamed there but not here, selecting that root shows the caption as if
        ' it were a model. Or evaluates all five comparisons; the result is the same as with
        ' OrElse.
        If TreeView1.SelectedNode.Text = "In Head Tx" Or TreeView1.SelectedNode.Text = "Integrated Tx" Or TreeView1.SelectedNode.Text = "Probes Tx" Or TreeView1.SelectedNode.Text = "Humidity Tx" Or TreeView1.SelectedNode.Text = "2 Wire Loop Powered" Then
            LblSelectedItem.Text = ""
        Else
            ' A dual-mode leaf keeps its suffix here, for example "<model> Process Mode", and the
            ' handlers compare against that full string.
            LblSelectedItem.Text = TreeView1.SelectedNode.Text

        End If

    End Sub

    ''' <summary>
    ''' Each category root is added only when its FIELD_ or DIN_ switch is on, and each model leaf
    ''' only when its own switch is also on. A model switched on under a category switched off never
    ''' appears. Roots and leaves are shown in the order they are added. A category switched on with
    ''' no models on still appears as an empty root.
    ''' </summary>
    Private Sub QuickSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Customise.FIELD_INHEAD_ON = True Then


            ' Nodes.Add(String) returns the new TreeNode, which is kept so that this category's
            ' model leaves can be attached under it.
            Dim inhead_node As TreeNode = TreeView1.Nodes.Add("In Head Tx")

            If Customise.VALNOTRA106P_ON = True Then
                inhead_node.Nodes.Add(Customise.VALNOTRA106P_MODEL)
            End If
            If Customise.VALNOTRA206P_ON = True Then
                inhead_node.Nodes.Add(Customise.VALNOTRA206P_MODEL)
            End If
            If Customise.VALNOTRA206TC_ON = True Then
                inhead_node.Nodes.Add(Customise.VALNOTRA206TC_MODEL)
            End If
            If Customise.VALNOTRA206TH_ON = True Then
                inhead_node.Nodes.Add(Customise.VALNOTRA206TH_MODEL)
            End If
            If Customise.TTR200_ON = True Then
                ' Dual-mode models get two leaves from one model string. If TTR200_MODEL were "M",
                ' the leaves would read "M Process Mode" and "M Temperature Mode". Both show the
                ' same description, but the button opens TTR_PRO for the first and TTR_HTR for the
                ' second.
                inhead_node.Nodes.Add(Customise.TTR200_MODEL & " Process Mode")
                inhead_node.Nodes.Add(Customise.TTR200_MODEL & " Temperature Mode")
            End If
            If Customise.TTC200_ON = True Then
                inhead_node.Nodes.Add(Customise.TTC200_MODEL & " Process Mode")
                inhead_node.Nodes.Add(Customise.TTC200_MODEL & " Temperature Mode")
            End If
        End If



        If Customise.FIELD_HEAD_ON = True Then

            Dim field_head_node As TreeNode = TreeView1.Nodes.Add("Integrated Tx")
            If Customise.HTR200_ON = True Then
                field_head_node.Nodes.Add(Customise.HTR200_MODEL & " Process Mode")
                field_head_node.Nodes.Add(Customise.HTR200_MODEL & " Temperature Mode")
            End If
            If Customise.HTR200V_ON = True Then
                field_head_node.Nodes.Add(Customise.HTR200V_MODEL & " Process Mode")
                field_head_node.Nodes.Add(Customise.HTR200V_MODEL & " Temperature Mode")
            End If
            If Customise.HTC200_ON = True Then
                ' HTC200 gets a single leaf with no mode suffix, so its text is the bare model
                ' string; the button maps it to TTC_HTC.
                field_head_node.Nodes.Add(Customise.HTC200_MODEL)
            End If
        End If


        If Customise.FIELD_PROBES_ON = True Then

            Dim field_probes_node As TreeNode = TreeView1.Nodes.Add("Probes Tx")
            If Customise.STA206P_ON = True Then
                field_probes_node.Nodes.Add(Customise.STA206P_MODEL)
            End If
        End If


        If Customise.FIELD_HUMIDITY_ON = True Then

            Dim field_humidity_node As TreeNode = TreeView1.Nodes.Add("Humidity Tx")
            If Customise.VALNOTRA161_ON = True Then
                field_humidity_node.Nodes.Add(Customise.VALNOTRA161_MODEL)
            End If
            If Customise.VALNOTRA161DP_ON = True Then
                field_humidity_node.Nodes.Add(Customise.VALNOTRA161DP_MODEL)
            End If
            If Customise.VALNOTRA162_ON = True Then
                field_humidity_node.Nodes.Add(Customise.VALNOTRA162_MODEL)
            End If
            If Customise.VALNOTRA162DP_ON = True Then
                field_humidity_node.Nodes.Add(Customise.VALNOTRA162DP_MODEL)
            End If

        End If

        If Customise.DIN_LOOP_ON = True Then

            ' This caption is the fifth root text that TreeView1_AfterSelect treats as a header.
            Dim DIN_loop_node As TreeNode = TreeView1.Nodes.Add("2 Wire Loop Powered")
            If Customise.VALNOTRA1800XR_ON = True Then
                DIN_loop_node.Nodes.Add(Customise.VALNOTRA1800XR_MODEL & " Process Mode")
                DIN_loop_node.Nodes.Add(Customise.VALNOTRA1800XR_MODEL & " Temperature Mode")
            End If
            If Customise.VALNOTRA1800XTC_ON = True Then
                ' Only the temperature-mode leaf exists for this model, so it is the only
                ' VALNOTRA1800XTC string the handlers test.
                DIN_loop_node.Nodes.Add(Customise.VALNOTRA1800XTC_MODEL & " Temperature Mode")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Every test is a separate If with no ElseIf, so each runs on every change. If two keys were
    ''' equal, the later assignment would win. Text that matches nothing and is not blank leaves the
    ''' previous description in place.
    ''' </summary>
    Private Sub LblSelectedItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblSelectedItem.TextChanged
        ' A blank label, set when a category root is chosen, empties the description.
        If LblSelectedItem.Text = "" Then
            LblSelectedDescription.Text = ""
        End If
        If LblSelectedItem.Text = Customise.VALNOTRA106P_MODEL Then
            LblSelectedDescription.Text = Customise.VALNOTRA106P_TITLE
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA206P_MODEL Then
            LblSelectedDescription.Text = Customise.VALNOTRA206P_TITLE
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA206TC_MODEL Then
            LblSelectedDescription.Text = Customise.VALNOTRA206TC_TITLE
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA206TH_MODEL Then
            LblSelectedDescription.Text = Customise.VALNOTRA206TH_TITLE
        End If



        ' Both mode leaves of a dual-mode model map to one description. These use the bare
        ' Customise member, such as TTR200, rather than a _TITLE member.
        If LblSelectedItem.Text = Customise.TTR200_MODEL & " Process Mode" Then
            LblSelectedDescription.Text = Customise.TTR200
        End If

        If LblSelectedItem.Text = Customise.TTR200_MODEL & " Temperature Mode" Then
            LblSelectedDescription.Text = Customise.TTR200
        End If


        If LblSelectedItem.Text = Customise.TTC200_MODEL & " Process Mode" Then
            LblSelectedDescription.Text = Customise.TTC200
        End If

        If LblSelectedItem.Text = Customise.TTC200_MODEL & " Temperature Mode" Then
            LblSelectedDescription.Text = Customise.TTC200
        End If

        If LblSelectedItem.Text = Customise.HTR200_MODEL & " Process Mode" Then
            LblSelectedDescription.Text = Customise.HTR200
        End If

        If LblSelectedItem.Text = Customise.HTR200_MODEL & " Temperature Mode" Then
            LblSelectedDescription.Text = Customise.HTR200
        End If

        If LblSelectedItem.Text = Customise.HTR200V_MODEL & " Process Mode" Then
            LblSelectedDescription.Text = Customise.HTR200V
        End If

        If LblSelectedItem.Text = Customise.HTR200V_MODEL & " Temperature Mode" Then
            LblSelectedDescription.Text = Customise.HTR200V
        End If


        ' The bare HTC200 model string, with no suffix, matches the single leaf added for it on
        ' load.
        If LblSelectedItem.Text = Customise.HTC200_MODEL Then
            LblSelectedDescription.Text = Customise.HTC200
        End If

        ' STA206P and the humidity models use their _TITLE members, like the in-head VALNOTRA
        ' entries.
        If LblSelectedItem.Text = Customise.STA206P_MODEL Then
            LblSelectedDescription.Text = Customise.STA206P_TITLE
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA161_MODEL Then
            LblSelectedDescription.Text = Customise.VALNOTRA161_TITLE
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA161DP_MODEL Then
            LblSelectedDescription.Text = Customise.VALNOTRA161DP_TITLE
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA162_MODEL Then
            LblSelectedDescription.Text = Customise.VALNOTRA162_TITLE
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA162DP_MODEL Then
            LblSelectedDescription.Text = Customise.VALNOTRA162DP_TITLE
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA1800XR_MODEL & " Process Mode" Then
            LblSelectedDescription.Text = Customise.VALNOTRA1800XR
        End If
        If LblSelectedItem.Text = Customise.VALNOTRA1800XR_MODEL & " Temperature Mode" Then
            LblSelectedDescription.Text = Customise.VALNOTRA1800XR
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA1800XTC_MODEL & " Temperature Mode" Then
            LblSelectedDescription.Text = Customise.VALNOTRA1800XTC
        End If


    End Sub


    ''' <summary>
    ''' The label text picks one branch. Each branch closes this form, sets the globals the next
    ''' form may read, and then constructs and shows that form with ShowDialog. The globals are
    ''' assigned before New, so anything the new form reads while it is built sees this model's
    ''' values. The tests are independent Ifs, so after ShowDialog returns, the remaining tests
    ''' still run against the label.
    ''' </summary>
    Private Sub ButtonOpenForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpenForm.Click


        ' This model shares the VALNOTRA206P screen with VALNOTRA206P. The two differ only in SELECTED_MODEL
        ' and SELECTED_MODEL_DESCRIPTION, which are assigned before the form is constructed.
        If LblSelectedItem.Text = Customise.VALNOTRA106P_MODEL Then
            Me.Close()
            SELECTED_MODEL = Customise.VALNOTRA106P_MODEL
            SELECTED_MODEL_DESCRIPTION = Customise.VALNOTRA106P_TITLE
            loading = True
            Dim form = New VALNOTRA206P
            form.ShowDialog()
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA206P_MODEL Then
            Me.Close()
            SELECTED_MODEL = Customise.VALNOTRA206P_MODEL
            SELECTED_MODEL_DESCRIPTION = Customise.VALNOTRA206P_TITLE
            loading = True
            Dim form = New VALNOTRA206P
            form.ShowDialog()
        End If


        ' This branch sets only loading, so SELECTED_MODEL and SELECTED_MODEL_DESCRIPTION keep
        ' whatever an earlier branch left in them.
        If LblSelectedItem.Text = Customise.VALNOTRA206TC_MODEL Then
            Me.Close()
            loading = True
            Dim form = New VALNOTRA206TC
            form.ShowDialog()
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA206TH_MODEL Then
            Me.Close()
            loading = True
            SELECTED_MODEL_DESCRIPTION = Customise.VALNOTRA206TH_TITLE
            SELECTED_MODEL = Customise.VALNOTRA206TH_MODEL
            Dim form = New VALNOTRA206TH
            form.ShowDialog()
        End If



        ' TTR_PRO is shared by the TTR200, HTR200 and VALNOTRA1800XR process-mode entries. The globals
        ' set just above are the only values here that separate them.
        If LblSelectedItem.Text = Customise.TTR200_MODEL & " Process Mode" Then
            Me.Close()
            loading = True
            SELECTED_MODEL_DESCRIPTION = Customise.TTR200
            SELECTED_MODEL = Customise.TTR200_MODEL
            Dim form = New TTR_PRO
            form.ShowDialog()
        End If

        If LblSelectedItem.Text = Customise.TTR200_MODEL & " Temperature Mode" Then
            Me.Close()
            loading = True
            SELECTED_MODEL_DESCRIPTION = Customise.TTR200
            SELECTED_MODEL = Customise.TTR200_MODEL
            ' TTR_HTR is shared by the TTR200, HTR200 and VALNOTRA1800XR temperature-mode entries,
            ' so the two globals set just above are what tell them apart.
            Dim form = New TTR_HTR
            form.ShowDialog()
        End If



        If LblSelectedItem.Text = Customise.TTC200_MODEL & " Process Mode" Then
            Me.Close()
            SELECTED_MODEL = Customise.TTC200_MODEL
            SELECTED_MODEL_DESCRIPTION = Customise.TTC200
            loading = True
            ' TTC_PRO is opened only from this branch.
            Dim form = New TTC_PRO
            form.ShowDialog()
        End If

        If LblSelectedItem.Text = Customise.TTC200_MODEL & " Temperature Mode" Then
            Me.Close()
            SELECTED_MODEL = Customise.TTC200_MODEL
            SELECTED_MODEL_DESCRIPTION = Customise.TTC200
            loading = True
            ' The TTC200 temperature-mode entry opens TTC_HTC, the same form used for HTC200 and
            ' VALNOTRA1800XTC.
            Dim form = New TTC_HTC
            form.ShowDialog()
        End If



        If LblSelectedItem.Text = Customise.HTR200_MODEL & " Process Mode" Then
            Me.Close()
            loading = True
            SELECTED_MODEL_DESCRIPTION = Customise.HTR200
            SELECTED_MODEL = Customise.HTR200_MODEL
            Dim form = New TTR_PRO
            form.ShowDialog()
        End If

        If LblSelectedItem.Text = Customise.HTR200_MODEL & " Temperature Mode" Then
            Me.Close()
            loading = True
            SELECTED_MODEL_DESCRIPTION = Customise.HTR200
            SELECTED_MODEL = Customise.HTR200_MODEL
            Dim form = New TTR_HTR
            form.ShowDialog()
        End If


        If LblSelectedItem.Text = Customise.HTR200V_MODEL & " Process Mode" Then
            Me.Close()
            loading = True
            SELECTED_MODEL_DESCRIPTION = Customise.HTR200V
            SELECTED_MODEL = Customise.HTR200V_MODEL
            ' HTR200V uses its own HTR_PRO_V and TTR_HTR_V forms rather than sharing TTR_PRO and
            ' TTR_HTR.
            Dim form = New HTR_PRO_V
            form.ShowDialog()
        End If

        If LblSelectedItem.Text = Customise.HTR200V_MODEL & " Temperature Mode" Then
            Me.Close()
            loading = True
            SELECTED_MODEL_DESCRIPTION = Customise.HTR200V
            SELECTED_MODEL = Customise.HTR200V_MODEL
            Dim form = New TTR_HTR_V
            form.ShowDialog()
        End If


        ' TTC_HTC is shared by HTC200, the TTC200 temperature-mode entry and VALNOTRA1800XTC. The globals
        ' are set before construction for the same reason.
        If LblSelectedItem.Text = Customise.HTC200_MODEL Then
            Me.Close()
            SELECTED_MODEL = Customise.HTC200_MODEL
            SELECTED_MODEL_DESCRIPTION = Customise.HTC200
            loading = True
            Dim form = New TTC_HTC
            form.ShowDialog()
        End If

        ' STA206P and the four humidity branches below set only loading and leave both model
        ' globals unchanged.
        If LblSelectedItem.Text = Customise.STA206P_MODEL Then
            Me.Close()
            loading = True
            Dim form = New STA206P
            form.ShowDialog()
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA161_MODEL Then
            Me.Close()
            loading = True
            Dim form = New VALNOTRA161
            form.ShowDialog()
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA161DP_MODEL Then
            Me.Close()
            loading = True
            Dim form = New VALNOTRA161DP
            form.ShowDialog()
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA162_MODEL Then
            Me.Close()
            loading = True
            Dim form = New VALNOTRA162
            form.ShowDialog()
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA162DP_MODEL Then
            Me.Close()
            loading = True
            Dim form = New VALNOTRA162DP
            form.ShowDialog()
        End If


        ' This opens the same TTR_PRO form as the TTR200 and HTR200 process-mode branches, with
        ' this model's strings in the globals.
        If LblSelectedItem.Text = Customise.VALNOTRA1800XR_MODEL & " Process Mode" Then
            Me.Close()
            loading = True
            SELECTED_MODEL_DESCRIPTION = Customise.VALNOTRA1800XR
            SELECTED_MODEL = Customise.VALNOTRA1800XR_MODEL
            Dim form = New TTR_PRO
            form.ShowDialog()
        End If

        If LblSelectedItem.Text = Customise.VALNOTRA1800XR_MODEL & " Temperature Mode" Then
            Me.Close()
            loading = True
            SELECTED_MODEL_DESCRIPTION = Customise.VALNOTRA1800XR
            SELECTED_MODEL = Customise.VALNOTRA1800XR_MODEL
            Dim form = New TTR_HTR
            form.ShowDialog()
        End If


        ' This is the last branch. A label that matched no test leaves this form open and opens
        ' nothing.
        If LblSelectedItem.Text = Customise.VALNOTRA1800XTC_MODEL & " Temperature Mode" Then
            Me.Close()
            SELECTED_MODEL = Customise.VALNOTRA1800XTC_MODEL
            SELECTED_MODEL_DESCRIPTION = Customise.VALNOTRA1800XTC
            loading = True
            Dim form = New TTC_HTC
            form.ShowDialog()
        End If



    End Sub
End Class
