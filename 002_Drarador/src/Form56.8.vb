' Drives part of Form56's screen. Hover and focus handlers swap Label95 and Label96 between
' tabFont and tabFontU. Tree handlers expand or toggle TreeView1 one level at a time and flip the
' shared nb flag. Selecting a node looks up its row in treetable2 by node text, then fills either
' an entry panel (GroupBox7) or the detail panels, based on schek. The shared fields set on the
' way (oname, ser, em, xnew, wanttosum) are read by the handlers and fill_in calls made
' afterwards.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing
Imports JbsaPrintDataGridView
Imports System.Management
Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides GroupBox10 and resets order_kind to 0; Button8 routes its click here so both controls
    ''' behave the same.
    ''' </summary>
    Private Sub Label96_Click(sender As System.Object, e As System.EventArgs) Handles Label96.Click
        GroupBox10.Visible = False
        order_kind = 0
    End Sub

    ''' <summary>
    ''' Resets both labels through Label98_MouseMove first, so only the label under the pointer
    ''' keeps tabFontU.
    ''' </summary>
    Private Sub Label95_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label95.MouseMove
        Label98_MouseMove(sender, Nothing)
        Label95.Font = tabFontU
    End Sub

    Private Sub Label96_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label96.MouseMove
        Label98_MouseMove(sender, Nothing)
        Label96.Font = tabFontU
    End Sub

    ''' <summary>
    ''' Acts as the shared reset that puts both labels back on tabFont; it never reads e, so callers
    ''' pass Nothing.
    ''' </summary>
    Private Sub Label98_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label98.MouseMove
        Label95.Font = tabFont
        Label96.Font = tabFont
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        Label95_Click(sender, e)
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        Label96_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Keyboard focus on Button7 gives the same look as hovering Label95.
    ''' </summary>
    Private Sub Button7_Enter(sender As Object, e As System.EventArgs) Handles Button7.Enter
        Label98_MouseMove(sender, Nothing)
        Label95_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Leaving the button clears the styling, as moving onto Label98 does.
    ''' </summary>
    Private Sub Button7_Leave(sender As Object, e As System.EventArgs) Handles Button7.Leave
        Label98_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button8_Enter(sender As Object, e As System.EventArgs) Handles Button8.Enter
        Label98_MouseMove(sender, Nothing)
        Label96_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button8_Leave(sender As Object, e As System.EventArgs) Handles Button8.Leave
        Label98_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Toggles each root independently, so collapsed roots open and open roots close. nb is flipped
    ''' on every click whatever the tree's real state, which affects Label26's next action.
    ''' </summary>
    Private Sub Label15_Click(sender As System.Object, e As System.EventArgs) Handles Label15.Click
        For Each n As TreeNode In TreeView1.Nodes
            n.Toggle()
        Next
        nb = Not (nb)
    End Sub

    ''' <summary>
    ''' Roots are expanded first so that toggling the second level has a visible effect; each
    ''' second-level node is then toggled on its own.
    ''' </summary>
    Private Sub Label61_Click(sender As System.Object, e As System.EventArgs) Handles Label61.Click
        Dim pn As TreeNode
        For Each pn In TreeView1.Nodes
            pn.Expand()
        Next
        For Each pn In TreeView1.Nodes
            For Each n As TreeNode In pn.Nodes
                n.Toggle()
            Next
        Next
        nb = Not (nb)
    End Sub

    ''' <summary>
    ''' Opens levels one and two, then toggles every third-level node; nb flips as in the other
    ''' level handlers.
    ''' </summary>
    Private Sub Label24_Click(sender As System.Object, e As System.EventArgs) Handles Label24.Click

        Dim pn As TreeNode
        Dim n As TreeNode
        For Each pn In TreeView1.Nodes
            pn.Expand()
        Next
        For Each pn In TreeView1.Nodes
            For Each n In pn.Nodes
                n.Expand()
            Next
        Next
        For Each pn In TreeView1.Nodes
            For Each n In pn.Nodes
                For Each n2 As TreeNode In n.Nodes
                    n2.Toggle()
                Next
            Next
        Next
        nb = Not (nb)
    End Sub

    ''' <summary>
    ''' Same pattern one level deeper: opens levels one to three, then toggles each fourth-level
    ''' node.
    ''' </summary>
    Private Sub Label25_Click(sender As System.Object, e As System.EventArgs) Handles Label25.Click
        Dim pn As TreeNode
        Dim n As TreeNode
        Dim n2 As TreeNode
        For Each pn In TreeView1.Nodes
            pn.Expand()
        Next
        For Each pn In TreeView1.Nodes
            For Each n In pn.Nodes
                n.Expand()
            Next
        Next
        For Each pn In TreeView1.Nodes
            For Each n In pn.Nodes
                For Each n2 In n.Nodes
                    n2.Expand()
                Next
            Next
        Next
        For Each pn In TreeView1.Nodes
            For Each n In pn.Nodes
                For Each n2 In n.Nodes
                    For Each n3 As TreeNode In n2.Nodes
                        n3.Toggle()
                    Next
                Next
            Next
        Next
        nb = Not (nb)
    End Sub

    ''' <summary>
    ''' Uses nb to choose the action: False expands the whole tree and True collapses it, and each
    ''' branch flips nb afterwards. Because the level handlers also flip nb, a single earlier
    ''' Label15 click leaves nb True, so the next click here collapses.
    ''' </summary>
    Private Sub Label26_Click(sender As System.Object, e As System.EventArgs) Handles Label26.Click
        If nb = False Then
            TreeView1.ExpandAll()
            nb = Not (nb)
        Else
            TreeView1.CollapseAll()
            nb = Not (nb)
        End If
    End Sub

    ''' <summary>
    ''' Handles a node selection. It first recolours every node by depth on a white background:
    ''' roots red, level two forest green, level three indigo, level four firebrick, levels five and
    ''' six indigo; deeper nodes keep their colours. It then loads the node's record, and any
    ''' exception in the whole handler ends in the outer message box.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim ssum As Decimal
        Dim supllyprice As Decimal
        Dim sterm1 As Decimal
        Dim tmin2 As Decimal
        Dim supllygoods As Decimal
        Try
            Dim n As String
            n = e.Node.Text

            For Each pn As TreeNode In TreeView1.Nodes
                pn.BackColor = Color.White
                pn.ForeColor = Color.Red
            Next
            For Each pn As TreeNode In TreeView1.Nodes
                For Each n1 As TreeNode In pn.Nodes
                    n1.BackColor = Color.White
                    n1.ForeColor = Color.ForestGreen
                Next
            Next
            For Each pn As TreeNode In TreeView1.Nodes
                For Each n1 As TreeNode In pn.Nodes
                    For Each n2 As TreeNode In n1.Nodes
                        n2.BackColor = Color.White
                        n2.ForeColor = Color.Indigo
                    Next
                Next
            Next
            For Each pn As TreeNode In TreeView1.Nodes
                For Each n1 As TreeNode In pn.Nodes
                    For Each n2 As TreeNode In n1.Nodes
                        For Each n3 As TreeNode In n2.Nodes
                            n3.BackColor = Color.White
                            n3.ForeColor = Color.Firebrick
                        Next
                    Next
                Next
            Next
            For Each pn As TreeNode In TreeView1.Nodes
                For Each n1 As TreeNode In pn.Nodes
                    For Each n2 As TreeNode In n1.Nodes
                        For Each n3 As TreeNode In n2.Nodes
                            For Each n4 As TreeNode In n3.Nodes
                                n4.BackColor = Color.White
                                n4.ForeColor = Color.Indigo
                            Next
                        Next
                    Next
                Next
            Next
            For Each pn As TreeNode In TreeView1.Nodes
                For Each n1 As TreeNode In pn.Nodes
                    For Each n2 As TreeNode In n1.Nodes
                        For Each n3 As TreeNode In n2.Nodes
                            For Each n4 As TreeNode In n3.Nodes
                                For Each n5 As TreeNode In n4.Nodes
                                    n5.BackColor = Color.White
                                    n5.ForeColor = Color.Indigo
                                Next
                            Next
                        Next
                    Next
                Next
            Next

            ' These enable states are defaults only; the permission checks near the end may
            ' disable the same label and menu pairs again.
            MenuItem2.Enabled = False
            Label29.Enabled = False
            MenuItem3.Enabled = True
            Label30.Enabled = True
            MenuItem4.Enabled = True
            Label31.Enabled = True
            MenuItem5.Enabled = True
            Label32.Enabled = True
            Label63.Enabled = False
            Label140.Enabled = True
            Label62.Enabled = True
            Label131.Enabled = True
            ListBox1.Visible = False

            ListBox2.Visible = False
            ListBox12.Visible = False
            ListBox11.Visible = False

            ListBox6.Visible = False
            Dim r3 As DataRow
            Dim x As String
            Dim i As Integer
            ' The node text is bound as a parameter, and oname keeps it for the handlers that run
            ' later.
            x = "select * from treetable2 where scom = @scom"
            oname = n
            Try
                Dim data_adapter As New SqlClient.SqlDataAdapter(x, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@scom", n)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                ' If several rows share the name, the last one is used. If none match, the index
                ' is -1, Rows(-1) throws, and the inner Catch shows the message and leaves before
                ' any field changes.
                i = data_set.Tables(0).Rows.Count - 1
                r3 = data_set.Tables(0).Rows(i)

            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
            ' Fetches the same row again from data_set with the index kept from the lookup above.
            r3 = data_set.Tables(0).Rows(i)
            ' A schek of 1 selects the detail path and any other value selects the entry path. A
            ' null schek makes CInt throw, which goes to the outer Catch.
            ch = CInt(r3.Item("schek"))
            ' Entry path: copies snumber, sname and sprim into TextBox1–3, enables only GroupBox7,
            ' blanks every detail field, sets xnew to 0 and then runs Label50_Click.
            If ch <> 1 Then

                TextBox1.Text = r3.Item("snumber")
                TextBox2.Text = r3.Item("sname")
                TextBox3.Text = r3.Item("sprim")

                ser = CInt(r3.Item("serial"))
                GroupBox7.Enabled = True
                GroupBox12.Enabled = False
                GroupBox13.Enabled = False
                GroupBox11.Enabled = False
                GroupBox6.Enabled = False
                GroupBox3.Enabled = False
                GroupBox2.Enabled = False
                GroupBox1.Enabled = False
                TextBox19.Text = ""
                TextBox18.Text = ""
                Label104.Text = ""
                Label7.Text = ""
                Label118.Text = ""
                Label106.Text = ""
                Label40.Text = ""
                Label48.Text = ""
                TextBox16.Text = ""
                TextBox9.Text = ""
                TextBox13.Text = ""
                TextBox14.Text = ""
                ComboBox2.Text = ""
                ComboBox3.Text = ""
                xnew = 0

                Label50_Click(sender, Nothing)
            Else

                ' Detail path: copies the row's fields into the detail controls, with sname
                ' repeated across six labels. It clears the entry TextBox1–3, disables GroupBox7
                ' and enables the detail groups.
                TextBox19.Text = r3.Item("snumber")
                TextBox18.Text = r3.Item("sname")
                Label104.Text = r3.Item("sname")
                Label7.Text = r3.Item("sname")
                Label118.Text = r3.Item("sname")
                Label106.Text = r3.Item("sname")
                Label40.Text = r3.Item("sname")
                Label48.Text = r3.Item("sname")
                TextBox16.Text = r3.Item("sprim")
                TextBox9.Text = r3.Item("cost_cen")
                TextBox13.Text = r3.Item("cost_cen3")
                TextBox14.Text = r3.Item("cost_cen4")
                ComboBox2.Text = r3.Item("stor_in")
                ComboBox3.Text = r3.Item("stor_out")
                ser = CInt(r3.Item("serial"))
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
                ' em holds sname so that it can be passed to each fill_in call below.
                em = r3.Item("sname")
                GroupBox7.Enabled = False

                GroupBox12.Enabled = True
                GroupBox13.Enabled = True
                GroupBox11.Enabled = True
                GroupBox6.Enabled = True
                GroupBox3.Enabled = True
                GroupBox2.Enabled = True
                GroupBox1.Enabled = True
                xnew = 1
                ' xnew and wanttosum are set before Label51_Click and the fill_in calls run.
                wanttosum = 2
                Label51_Click(sender, Nothing)
                fill_in("smat", em)
                fill_in("sbon", em)
                fill_in("ranom", em)
                fill_in("spromat", em)
                fill_in("billx", em)

                For i = 0 To lin1
                    If i = 0 Then
                        tmin2 = sterm1
                    End If
                    If sterm1 < tmin2 Then tmin2 = sterm1
                Next i
                ' The bounds are inclusive, so lin2 is the last row index rather than a count. For
                ' example, lin2 = 2 adds column 0 of rows 0, 1 and 2.
                For i = 0 To lin2
                    ssum = ssum + DataGrid2(i, 0)
                Next i

                ' Adds column 4 of DataGrid3 over rows 0 through lin3 inclusive.
                For i = 0 To lin3
                    supllyprice = supllyprice + DataGrid3(i, 4)
                Next i

                For i = 0 To lin4
                    supllygoods = supllygoods + DataGrid6(i, 0)
                Next i
                Label36.Text = tmin2
                TextBox4.Text = 0

            End If
            ' Runs on both paths. Val reads the leading number and treats empty text as 0. For
            ' example, Label12 "20" and Label101 "5" give Label20 = 25.
            Label20.Text = Val(Label12.Text) + Val(Label101.Text)
            Label44.Text = Label9.Text
            Label117.Text = Label44.Text
            Label116.Text = Label12.Text
            Label115.Text = Label101.Text
            ' Label114 is the sum of Label9's text (via Label117), Label12 and Label101. For
            ' example, 100 + 20 + 5 gives 125, which is copied to Label109 and Label56.
            Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
            Label109.Text = Label114.Text
            Label56.Text = Label114.Text
            ' A zero flag disables its label and menu pair even though it was enabled above.
            ' MenuItem5, Label32 and the other labels set earlier are not touched by these checks.
            If uempa = 0 Then
                Label29.Enabled = False
                MenuItem2.Enabled = False
            End If
            If uempd = 0 Then
                Label30.Enabled = False
                MenuItem3.Enabled = False
            End If
            If uempu = 0 Then
                Label31.Enabled = False
                MenuItem4.Enabled = False
            End If
            ' When round_data is 2, all three pairs are disabled whatever the individual flags
            ' say.
            If round_data = 2 Then
                Label29.Enabled = False
                MenuItem2.Enabled = False
                Label30.Enabled = False
                MenuItem3.Enabled = False
                Label31.Enabled = False
                MenuItem4.Enabled = False
            End If

        Catch ex As Exception
            ' Catches any error in the handler, including a null field conversion, and shows it
            ' before leaving, so the controls may be left partly updated.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1519")
            Exit Sub
        End Try

    End Sub


End Class
