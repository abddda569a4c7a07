' Event handlers for Form62 that expand the tree view level by level, cap two text boxes at 100,
' show or hide one shared group of labels from a pair of radio buttons, and open Form35 from a
' menu item. The radio buttons act as opposites on the same 22 labels, so whichever was checked
' last decides their visibility. The tree handler and the menu handler also read or change the
' form-level values nb, umatmovs and selected_mat.
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expand only opens the node it is called on, so each nesting depth gets its own pass. Roots,
    ''' children and grandchildren are always expanded, while fourth-level nodes are toggled, so
    ''' repeated clicks alternately open and close that level.
    ''' </summary>
    Private Sub Label25_Click(sender As Object, e As EventArgs) Handles Label25.Click
        For Each aNode As TreeNode In TreeView1.Nodes
            aNode.Expand()
        Next
        For Each aNode1 As TreeNode In TreeView1.Nodes
            For Each cnode As TreeNode In aNode1.Nodes
                cnode.Expand()
            Next
        Next
        For Each aNode2 As TreeNode In TreeView1.Nodes
            For Each cnode1 As TreeNode In aNode2.Nodes
                For Each cnode2 As TreeNode In cnode1.Nodes
                    cnode2.Expand()
                Next
            Next
        Next
        For Each aNode3 As TreeNode In TreeView1.Nodes
            For Each cnode1 As TreeNode In aNode3.Nodes
                For Each cnode2 As TreeNode In cnode1.Nodes
                    For Each cnode3 As TreeNode In cnode2.Nodes
                        cnode3.Toggle()
                    Next
                Next
            Next
        Next
        ' Inverts nb on every click, so it alternates in step with the fourth-level toggle.
        nb = nb Xor True
    End Sub

    Private Sub TextBox58_TextChanged(sender As Object, e As EventArgs) Handles TextBox58.TextChanged
        ' Val reads only the leading numeric part, so "150" resets to 0 while "abc" or an empty
        ' box reads as 0 and is kept. Writing "0" raises TextChanged again, but Val then gives 0,
        ' so it does not loop.
        If Val(TextBox58.Text.Trim) > 100 Then TextBox58.Text = 0
    End Sub

    Private Sub TextBox44_TextChanged(sender As Object, e As EventArgs) Handles TextBox44.TextChanged
        ' Same cap as TextBox58: any value above 100, for example "101", becomes 0.
        If Val(TextBox44.Text.Trim) > 100 Then TextBox44.Text = 0
    End Sub

    ''' <summary>
    ''' CheckedChanged is raised both when this button gains the check and when it loses it. Only
    ''' the gaining case changes anything, and here it shows the labels.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked = True Then
            Label14.Visible = True
            Label13.Visible = True
            Label12.Visible = True
            Label11.Visible = True
            Label10.Visible = True
            Label40.Visible = True
            Label8.Visible = True
            Label130.Visible = True
            Label164.Visible = True
            Label60.Visible = True
            Label59.Visible = True
            Label58.Visible = True
            Label57.Visible = True
            Label56.Visible = True
            Label55.Visible = True
            Label73.Visible = True
            Label72.Visible = True
            Label71.Visible = True
            Label70.Visible = True
            Label69.Visible = True
            Label68.Visible = True
            Label140.Visible = True
        ElseIf RadioButton5.Checked = True Then
            Label14.Visible = False
            Label13.Visible = False
            Label12.Visible = False
            Label11.Visible = False
            Label10.Visible = False
            Label40.Visible = False
            Label8.Visible = False
            Label130.Visible = False
            Label164.Visible = False
            Label60.Visible = False
            Label59.Visible = False
            Label58.Visible = False
            Label57.Visible = False
            Label56.Visible = False
            Label55.Visible = False
            Label73.Visible = False
            Label72.Visible = False
            Label71.Visible = False
            Label70.Visible = False
            Label69.Visible = False
            Label68.Visible = False
            Label140.Visible = False
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        ' Hides the same 22 labels that RadioButton5 shows, so switching between the two buttons
        ' flips the whole group.
        If RadioButton4.Checked = True Then
            Label14.Visible = False
            Label13.Visible = False
            Label12.Visible = False
            Label11.Visible = False
            Label10.Visible = False
            Label40.Visible = False
            Label8.Visible = False
            Label130.Visible = False
            Label164.Visible = False
            Label60.Visible = False
            Label59.Visible = False
            Label58.Visible = False
            Label57.Visible = False
            Label56.Visible = False
            Label55.Visible = False
            Label73.Visible = False
            Label72.Visible = False
            Label71.Visible = False
            Label70.Visible = False
            Label69.Visible = False
            Label68.Visible = False
            Label140.Visible = False
        ElseIf RadioButton4.Checked = True Then
            Label14.Visible = True
            Label13.Visible = True
            Label12.Visible = True
            Label11.Visible = True
            Label10.Visible = True
            Label40.Visible = True
            Label8.Visible = True
            Label130.Visible = True
            Label164.Visible = True
            Label60.Visible = True
            Label59.Visible = True
            Label58.Visible = True
            Label57.Visible = True
            Label56.Visible = True
            Label55.Visible = True
            Label73.Visible = True
            Label72.Visible = True
            Label71.Visible = True
            Label70.Visible = True
            Label69.Visible = True
            Label68.Visible = True
            Label140.Visible = True
        End If
    End Sub

    Private Sub إظهارحركةالمادةToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles إظهارحركةالمادةToolStripMenuItem.Click
        ' The Form35 instance is created on every click, but it is displayed only when umatmovs is
        ' nonzero.
        Dim a As New Form35
        If umatmovs <> 0 Then
            a.Show()
            ' selected_mat is copied into Form35's TextBox1 after Show, so the form is already on
            ' screen when the text is filled in.
            a.TextBox1.Text = selected_mat
        End If
    End Sub
End Class
