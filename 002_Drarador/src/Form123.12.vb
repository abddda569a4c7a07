' Links a search list to a tree, keeps a set of running totals, and looks up entries in a database
' table. Choosing an item in ListBox12 searches TreeView1 depth-first through FinderSel until a
' node's text matches, then selects and expands that node, hides the lists and focuses the tree.
' Any edit in the watched text boxes recomputes three sums into Label106, Label113 and Label115,
' and then Label125 from those labels. Leaving TextBox69, or pressing Enter in it, runs a LIKE
' query on treetable. One hit fills the box directly, while several fill ListBox9 for a pick that
' is copied back into TextBox69.
Partial Public Class Form123
    Inherits System.Windows.Forms.Form

    Private Sub ListBox12_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox12.DoubleClick
        Dim n As TreeNode
        ' NFI is reset first because FinderSel sets it to 1 only on a match. The loop over root
        ' nodes stops as soon as any subtree reports a match, so if several nodes share the
        ' selected text, the first one in depth-first order wins.
        NFI = 0
        For Each n In TreeView1.Nodes
            FinderSel(n)
            If NFI = 1 Then Exit For
        Next
        ' The lists and TextBox21 are cleared whether or not a node matched, so a miss leaves the
        ' tree's previous selection unchanged.
        ListBox12.Visible = False
        ListBox2.Visible = False
        TextBox21.Text = ""
        TreeView1.Select()
        TreeView1.Focus()


    End Sub

    Private Sub ListBox12_Enter(sender As Object, e As EventArgs) Handles ListBox12.Enter
        ' Preselecting the first item when the list gets focus lets Enter act at once, because the
        ' Enter path reads SelectedItem.
        If ListBox12.Items.Count >= 1 Then
            ListBox12.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches in pre-order, comparing the node itself before its children. NFI is shared state:
    ''' each non-matching node sets it to 0 and a match sets it to 1, and every caller checks it
    ''' right after the recursive call, so the whole walk unwinds at the first match. Example: with
    ''' roots A (child B) and C and selected text B, A misses, B matches, A's loop exits, and the
    ''' root loop exits before reaching C.
    ''' </summary>
    Function FinderSel(ByVal n As TreeNode)
        If ListBox12.SelectedItem = n.Text Then
            TreeView1.SelectedNode = n
            TreeView1.SelectedNode.Expand()
            NFI = 1
            Exit Function
        Else
            NFI = 0
        End If
        Dim n2 As TreeNode
        For Each n2 In n.Nodes
            FinderSel(n2)
            If NFI = 1 Then Exit For
        Next
    End Function

    Private Sub ListBox12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox12.KeyPress
        ' Escape hides only ListBox12 and clears TextBox21, without touching the tree. Enter
        ' reuses the double-click path.
        If (e.KeyChar = Chr(27)) Then
            ListBox12.Visible = False
            TextBox21.Text = ""
            Exit Sub
        End If

        If (e.KeyChar = Chr(13)) Then
            ListBox12_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged
        ' Val reads only the leading numeric part of the text, with a period as decimal separator,
        ' so "12abc" counts as 12 and a blank box counts as 0. Example: TextBox14 "100" and
        ' Label144 "20" give Label106 "120".
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        ' Label113 sums six boxes and Label115 sums five. Label125 then becomes Label106 +
        ' Label113 - Label115; for example, 120 + 50 - 30 = 140.
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        ' This reads back the label text just written, so the three lines above must run first.
        ' CDbl reads these totals back in the current culture, the same one that wrote them.
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    ''' <summary>
    ''' Each TextChanged handler from here on repeats the same four assignments, so any formula
    ''' change must be made in every copy to keep Label125 the same whichever box was edited.
    ''' </summary>
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    Private Sub TextBox35_TextChanged(sender As Object, e As EventArgs) Handles TextBox35.TextChanged
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    Private Sub TextBox48_TextChanged(sender As Object, e As EventArgs) Handles TextBox48.TextChanged
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    Private Sub TextBox50_TextChanged(sender As Object, e As EventArgs) Handles TextBox50.TextChanged
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    Private Sub TextBox51_TextChanged(sender As Object, e As EventArgs) Handles TextBox51.TextChanged
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    Private Sub TextBox52_TextChanged(sender As Object, e As EventArgs) Handles TextBox52.TextChanged
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    Private Sub TextBox53_TextChanged(sender As Object, e As EventArgs) Handles TextBox53.TextChanged
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    Private Sub TextBox54_TextChanged(sender As Object, e As EventArgs) Handles TextBox54.TextChanged
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    Private Sub TextBox55_TextChanged(sender As Object, e As EventArgs) Handles TextBox55.TextChanged
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    Private Sub TextBox57_TextChanged(sender As Object, e As EventArgs) Handles TextBox57.TextChanged
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    Private Sub TextBox56_TextChanged(sender As Object, e As EventArgs) Handles TextBox56.TextChanged
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    Private Sub TextBox58_TextChanged(sender As Object, e As EventArgs) Handles TextBox58.TextChanged
        Label106.Text = Val(TextBox14.Text.Trim()) + Val(Label144.Text)
        Label113.Text = Val(TextBox35.Text.Trim()) + Val(TextBox48.Text.Trim()) + Val(TextBox50.Text.Trim()) + Val(TextBox51.Text.Trim()) + Val(TextBox52.Text.Trim()) + Val(TextBox53.Text.Trim())
        Label115.Text = Val(TextBox54.Text.Trim()) + Val(TextBox55.Text.Trim()) + Val(TextBox57.Text.Trim()) + Val(TextBox56.Text.Trim()) + Val(TextBox58.Text.Trim())
        Label125.Text = CDbl(Label106.Text) + CDbl(Label113.Text) - CDbl(Label115.Text)
    End Sub

    Private Sub ListBox9_DoubleClick(sender As Object, e As EventArgs) Handles ListBox9.DoubleClick
        ' nfff1 is 1 only while TextBox69.Text is being assigned. Because TextChanged fires
        ' synchronously during that assignment, any code it runs sees nfff1 = 1.
        nfff1 = 1
        TextBox69.Text = ListBox9.SelectedItem
        ListBox9.Visible = False
        nfff1 = 0
    End Sub

    Private Sub ListBox9_Enter(sender As Object, e As EventArgs) Handles ListBox9.Enter
        If ListBox9.Items.Count >= 1 Then
            ListBox9.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox9.KeyPress
        ' Enter copies the highlighted item just as a double-click does.
        If e.KeyChar = Chr(13) Then
            ListBox9_DoubleClick(sender, e)
        End If

        ' Escape hides the list and returns focus to TextBox69 with its text selected for
        ' retyping.
        If e.KeyChar = Chr(27) Then     'ESC
            ListBox9.Visible = False
            TextBox69.Focus()
            TextBox69.SelectAll()
        End If
    End Sub

    Private Sub TextBox69_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox69.KeyPress
        ' Enter runs the lookup directly instead of waiting for focus to leave the box.
        If e.KeyChar = Chr(13) Then

            TextBox69_Leave(sender, e)

        End If

        ' Escape hides ListBox9 if it is shown and always clears TextBox69.
        If e.KeyChar = Chr(27) Then     'ESC

            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            Else
                If ListBox9.Visible = True Then
                    ListBox9.Visible = False
                End If

            End If
            TextBox69.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Looks up treetable rows whose acom contains the typed text and acts on how many rows come
    ''' back.
    ''' </summary>
    Private Sub TextBox69_Leave(sender As Object, e As EventArgs) Handles TextBox69.Leave
        Try
            Dim ds1 As String
            Dim da1 As SqlClient.SqlDataAdapter
            Dim ds2 As DataSet = New DataSet
            Dim m1 As String = TextBox69.Text.Trim
            ' The list is cleared before the early exit, so a hidden list never keeps old items.
            ' When the box is empty but the list is visible, the query still runs with the pattern
            ' "%%", which matches every non-null acom.
            ListBox9.Items.Clear()
            If m1 = "" And ListBox9.Visible = False Then
                Exit Sub
            End If
            ' AND binds tighter than OR, so the four clauses reduce to three conditions: acom
            ' contains the text, aend is '2' or '3', and cchek is 0 or 1. Results come back
            ' ordered by aname.
            ds1 = "select * from treetable where acom like @m1 AND aend = '3' AND cchek = 0 or acom like @m1 AND aend = '2' AND cchek = 0 OR acom like @m1 AND aend = '3' AND cchek = 1 or acom like @m1 AND aend = '2' AND cchek = 1 order by aname asc"
            da1 = New SqlClient.SqlDataAdapter(ds1, CSUD)
            ' The text is passed as a parameter rather than joined into the SQL, but any % or _
            ' the user types still acts as a LIKE wildcard.
            da1.SelectCommand.Parameters.AddWithValue("@m1", "%" & m1 & "%")
            ds2 = New DataSet
            da1.Fill(ds2)
            ' kk2 is the index of the last row, so -1 means no rows, 0 means exactly one row, and
            ' higher values mean several.
            kk2 = ds2.Tables(0).Rows.Count - 1
            ' With no match, the text is selected so the user can retype it straight away.
            If kk2 < 0 Then
                ListBox9.Visible = False
                TextBox69.Select()
                TextBox69.Focus()
                TextBox69.SelectAll()
            ElseIf kk2 = 0 Then
                data_row2 = ds2.Tables(0).Rows(kk2)
                TextBox69.Text = data_row2.Item("acom")
                selbox = data_row2.Item("acom")
                ListBox9.Visible = False
            ElseIf kk2 > 0 Then
                For i As Integer = 0 To kk2
                    data_row2 = ds2.Tables(0).Rows(i)
                    ListBox9.Items.Add(data_row2.Item("acom"))
                Next

                ListBox9.Visible = True
                ListBox9.BringToFront()
                ListBox9.Select()
            End If
        Catch ex As Exception
            ' Any failure, such as a connection or SQL error, is only shown in a message box and
            ' is not rethrown. The list keeps whatever state it reached before the error.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5495")
        End Try

    End Sub
End Class
