' Drives a search-and-pick form. Typing in TextBox1 looks up rows in treetable1 and lists them in
' ListView2; a double-click or Enter then copies the chosen number and name into Label26 and
' Label25. TextBox2 looks up store names in stores1 by partial match: one match is written
' straight into the box, several are offered in ListBox2. Every handler reuses the class-level
' adapter, dataset, row, SQL string and counter fields, so each search overwrites whatever the
' previous one left there. Load applies values kept outside this file that can lock the store box,
' disable ToolStripButton2 or close the form.
Imports System.Data.SqlClient

Partial Public Class Form233
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Passed to the ToolStrip renderer in Load to color ToolStrip1.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Dim data_adapter2 As SqlDataAdapter
    Dim data_set2 As DataSet
    Dim data_row2 As DataRow
    Dim strSQL2 As String
    ''' <summary>
    ''' kk2 always holds Rows.Count - 1, the last row index, not the count: three rows give 2, one
    ''' row gives 0, no rows give -1. i is a field here, which is why the loops use For Me.i.
    ''' </summary>
    Dim kk2, i As Integer
    Dim nameh, d As String
    Dim item As ListViewItem
    ''' <summary>
    ''' Only Column9 follows the checkbox, shown when checked and hidden when unchecked; Column21 is
    ''' hidden separately in Load.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            Column9.Visible = True
        Else
            Column9.Visible = False
        End If
    End Sub

    Private Sub Form233_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ' uc174 is compared with the string "0"; on a match a notice is shown and Close is
            ' requested.
            If uc174 = "0" Then
                MsgBox("أنت لا تملك صلاحية فتح تقرير حركة مادة عددي".Trim, vbInformation + vbMsgBoxRight, "تنبيه")
                Me.Close()
            End If
            ' The date range runs from ffdate to the current moment at load time.
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
            ToolStripLabel1.Text = comp_name
            TextBox1.Select()
            TextBox1.Focus()
            Me.Column21.Visible = False

            If uc175 = 0 Then
                ToolStripButton2.Enabled = False
            End If
            ' A fixed Arabic show-all value, "1" or an empty uc172 leaves TextBox2 blank and
            ' editable. Any other value is written into TextBox2 and the box and its label are
            ' disabled, pinning the store filter to that value.
            If uc172 = "عرض الكل".Trim Or uc172 = "1".Trim Or uc172 = "".Trim Then
                TextBox2.Text = ""
                TextBox2.Enabled = True
                Label24.Enabled = True
            Else
                TextBox2.Text = uc172
                TextBox2.Enabled = False
                Label24.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2058")
        End Try
    End Sub

    Private Sub TextBox2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Try

            ' Only Enter triggers the store lookup. The typed text is wrapped as a LIKE pattern
            ' and passed as a parameter, so typing "ma" searches for "%ma%".
            If e.KeyChar = Chr(13) Then
                d = TextBox2.Text.Trim
                strSQL2 = "select * from stores1 where sname like @sname order by sname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", "%" & d & "%")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Items.Clear()
                    ListBox2.Visible = False
                    TextBox2.Focus()
                    TextBox2.SelectAll()
                    Exit Sub
                End If
                ' A single match replaces the typed fragment with the full store name. ListBox2 is
                ' not touched here, so a list from an earlier search stays as it was.
                If kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox2.Text = CStr(data_row2("sname"))
                    Exit Sub
                End If
                ' Several matches are listed in ListBox2 in name order and brought above the other
                ' controls.
                If kk2 > 0 Then
                    ListBox2.Items.Clear()
                    For Me.i = 0 To kk2 Step 1
                        data_row2 = data_set2.Tables(0).Rows(i)
                        nameh = CStr(data_row2("sname"))
                        Me.ListBox2.Items.Add(nameh)
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    Exit Sub
                End If
            End If

            ' Escape resets the store search: the text is emptied and the list is cleared and
            ' hidden.
            If e.KeyChar = Chr(27) Then
                TextBox2.Text = ""
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                Exit Sub
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2062")
        End Try

    End Sub

    Private Sub TextBox1_Leave(sender As System.Object, e As System.EventArgs) Handles TextBox1.Leave


    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        Try

            Dim cname As String
            Dim ii As Integer

            ListView2.Items.Clear()
            cname = TextBox1.Text.Trim

            ' Text shorter than two characters hides the list without querying: "a" is skipped,
            ' while "ab" queries with "%ab%". ListView2 was already cleared above, so stale
            ' results never remain.
            If cname = "".Trim Or cname.Length < 2 Then
                ListView2.Visible = False
                Exit Sub
            End If

            ' AND binds tighter than OR, so a row matches when trem2 fits the pattern and mchek is
            ' '1', '4' or '5'. Results come back ordered by mname.
            strSQL2 = "select * from treetable1 where trem2 like @cname AND mchek = '1' or trem2 like @cname AND mchek = '4' or trem2 like @cname AND mchek = '5' order by mname asc"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@cname", "%" & cname & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 < 0 Then
                ListView2.Visible = False
                Exit Sub
            End If
            If kk2 >= 0 Then
                For ii = 0 To kk2 Step 1
                    data_row2 = data_set2.Tables(0).Rows(ii)
                    ' Sub-item 0 holds mnumber and sub-item 1 holds mname. ListView2_DoubleClick
                    ' reads these two positions, so their order must stay in step with it.
                    item = ListView2.Items.Add(data_row2("mnumber"))
                    item.SubItems.Add(data_row2("mname"))
                Next
                ListView2.Visible = True
                ListView2.BringToFront()

            End If

            ' Rows are striped by toggling j: row 0 gets LemonChiffon, row 1 white, row 2
            ' LemonChiffon again. Any error while coloring is ignored, so the list still shows.
            Dim j As Integer
            j = 1
            Try
                For ii = 0 To ListView2.Items.Count - 1 Step 1
                    If j = 1 Then
                        ListView2.Items(ii).BackColor = Color.LemonChiffon
                        j = 2
                    ElseIf j = 2 Then
                        ListView2.Items(ii).BackColor = Color.White
                        j = 1
                    End If
                Next ii
                j = 1
            Catch ex As Exception

            End Try

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1087")
            Exit Sub
        End Try
    End Sub

    Private Sub ListView2_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListView2.DoubleClick
        Try
            Dim aname, cname As String
            ' If several items are selected, the last one wins. If none is selected, both
            ' variables stay Nothing and the two labels end up empty.
            For Each LvwItemMouseDoubleClick As ListViewItem In ListView2.SelectedItems
                cname = LvwItemMouseDoubleClick.SubItems(0).Text.Trim
                aname = LvwItemMouseDoubleClick.SubItems(1).Text.Trim
            Next

            Label26.Text = cname
            Label25.Text = aname

            ' Clearing TextBox1 fires TextChanged again. That handler empties ListView2 and, since
            ' the text is now under two characters, hides it without a query.
            TextBox1.Text = ""
            ListView2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4287")
            Exit Sub
        End Try
    End Sub

    Private Sub ListView2_Enter(sender As System.Object, e As System.EventArgs) Handles ListView2.Enter
        ' Pre-selecting the first row means Enter pressed right after focus arrives already has an
        ' item to pick.
        If ListView2.Items.Count >= 1 Then
            ListView2.Items(0).Selected = True
        End If
    End Sub

    Private Sub ListView2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ListView2.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter reuses the double-click handler, so both gestures fill the labels the same
            ' way.
            ListView2_DoubleClick(sender, e)
            Exit Sub
        End If
        If e.KeyChar = Chr(27) Then
            ListView2.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
            Exit Sub
        End If
    End Sub

    Private Sub TextBox1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Try

            If e.KeyChar = Chr(27) Then
                ListView2.Visible = False
                ' Emptying the text also fires TextChanged, which clears ListView2's items.
                TextBox1.Text = "".Trim
                TextBox1.Focus()
                Exit Sub
            End If
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2061")
        End Try
    End Sub


    ''' <summary>
    ''' Leaving TextBox2 repeats the store lookup, so text typed without pressing Enter is still
    ''' resolved. Unlike the Enter path, a single match also hides ListBox2, and several matches
    ''' move focus into ListBox2.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As System.Object, e As System.EventArgs) Handles TextBox2.Leave
        Try
            ListBox2.Items.Clear()
            d = TextBox2.Text.Trim
            ' An empty box hides the list and skips the query.
            If d = "".Trim Then
                ListBox2.Visible = False
                Exit Sub
            End If
            strSQL2 = "select * from stores1 where sname like @sname order by sname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", "%" & d & "%")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' No match keeps focus in TextBox2 so the entry can be corrected.
            If kk2 < 0 Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
                TextBox2.Select()
                TextBox2.Focus()
                Exit Sub
            End If
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = CStr(data_row2("sname"))
                ListBox2.Visible = False
                Exit Sub
            End If
            If kk2 > 0 Then
                For Me.i = 0 To kk2 Step 1
                    data_row2 = data_set2.Tables(0).Rows(i)
                    nameh = CStr(data_row2("sname"))
                    Me.ListBox2.Items.Add(nameh)
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Select()
                ListBox2.Focus()
                Exit Sub
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2063")
        End Try
    End Sub


End Class
