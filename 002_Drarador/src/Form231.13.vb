' Backs a form that fills a suggestion list from treetable as text is typed or a label is clicked,
' checks whether a name exists, inserts positional rows into a named table, derives a code and
' level from a parent entry in treetable1, and drives tree expansion and label visibility. Queries
' reuse shared adapter, dataset, row and count fields, so each lookup overwrites the previous
' one's state. Results travel through fields rather than return values: after sfractionx returns,
' callers read des and level1. Database errors are caught in each routine and shown in a message
' box with a distinct caption code.
Imports System.Data.SqlClient
Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every keystroke and rebuilds ListBox3 from scratch, so the clear above the query
    ''' matters. Counts are stored as Rows.Count - 1, so -1 means no rows and 0 means one row.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Try
            Dim sayi As String = TextBox4.Text.Trim
            ListBox3.Items.Clear()
            If sayi <> "" Then
                ' AND binds tighter than OR, so this matches rows whose acom equals the text and
                ' whose cchek is '0' or '1'.
                strSQL2 = "select * from treetable where acom = @c AND cchek = '0' OR acom = @c AND cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@c", sayi)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Exactly one exact match leaves the list cleared and stops. Zero or several exact
                ' matches fall through to the substring search below.
                If kk2 = 0 Then
                    Exit Sub
                Else
                    ' Substring search. Typing "12" matches any acom containing "12", with the
                    ' same cchek filter, sorted by aname.
                    strSQL2 = "select * from treetable where acom like '%' + @c + '%' AND cchek = 0 OR acom like '%' + @c + '%' AND cchek = 1 order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@c", sayi)
                    data_set2 = New DataSet()
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    ' With no match the list is hidden and the caret goes back to the end of
                    ' TextBox4, so typing continues without losing the cursor.
                    If kk2 < 0 Then
                        TextBox4.Focus()
                        TextBox4.SelectionStart = TextBox4.Text.Length
                        TextBox4.SelectionLength = 0
                        ListBox3.Visible = False
                    ElseIf kk2 = 0 Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        ListBox3.Items.Add(data_row2.Item("acom"))
                        ListBox3.Visible = True
                        ListBox3.BringToFront()
                    ElseIf kk2 > 0 Then
                        For i = 0 To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            ListBox3.Items.Add(data_row2.Item("acom"))
                        Next
                        ListBox3.Visible = True
                        ListBox3.BringToFront()
                    End If
                End If

            Else
                ListBox3.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Cedar Ledger - A1996")
        End Try
    End Sub

    ''' <summary>
    ''' With text present, this repeats the keystroke search. With an empty box, it lists every row
    ''' whose aend is '2' and whose cchek is 0 or 1.
    ''' </summary>
    Private Sub Label40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label40.Click

        If TextBox4.Text.Trim <> "" Then
            TextBox4_TextChanged(sender, e)
        Else
            ListBox3.Items.Clear()
            query1 = "select * from treetable where aend = '2' AND cchek = 0 OR aend = '2' AND cchek = 1 order by aname asc"
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ListBox3.Items.Clear()
            ' For an empty result kk1 is -1, the loop body never runs, and ListBox3 keeps whatever
            ' visibility it had before.
            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ListBox3.Items.Add(data_row1.Item("acom"))
                ListBox3.Visible = True
                ListBox3.BringToFront()
            Next
        End If
        ' Both branches end with focus and the caret back at the end of TextBox4.
        TextBox4.Focus()
        TextBox4.SelectionStart = TextBox4.Text.Length
        TextBox4.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Passes the click and its arguments straight to the Process3_Exited handler.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Process3_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Returns "y" when any row has aname or acom equal to t1, otherwise "n". A null t1 is searched
    ''' as an empty string. If the query throws, the message box is shown and the function returns
    ''' Nothing, because no value was assigned.
    ''' </summary>
    Function chhek_k(ByVal t1 As String)
        Try
            strSQL3 = "select * from treetable where aname = @t1 or acom = @t1  "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                chhek_k = "y"
            Else
                chhek_k = "n"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Cedar Ledger - A3194")
        End Try
    End Function

    ''' <summary>
    ''' Inserts one row of 71 values by position. The values must be in the target table's column
    ''' order, since no column list is given.
    ''' </summary>
    Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer, ByVal t7 As Integer, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As Integer, ByVal t14 As Integer, ByVal t15 As Integer, ByVal t16 As Integer, ByVal t17 As Integer, ByVal t18 As Integer, ByVal t19 As Integer, ByVal t20 As Integer, ByVal t21 As Integer, ByVal t22 As Decimal, ByVal t23 As Decimal, ByVal t24 As Decimal, ByVal t25 As Decimal, ByVal t26 As Decimal, ByVal t27 As Decimal, ByVal t28 As Decimal, ByVal t29 As Decimal, ByVal t30 As Decimal, ByVal t31 As Decimal, ByVal t32 As Decimal, ByVal t33 As Decimal, ByVal t34 As Decimal, ByVal t35 As Decimal, ByVal t36 As Decimal, ByVal t37 As Decimal, ByVal t38 As Decimal, ByVal t39 As Decimal, ByVal t40 As Integer, ByVal t41 As Integer, ByVal t42 As String, ByVal t43 As String, ByVal t44 As Decimal, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String)
        ' oCmd is a shared field used here only to carry a fresh connection, which the
        ' parameterised command below borrows.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ' Every value becomes a string (decimals in invariant format), and the server converts it to the column type.
        Dim values As String() = {t1, t2, t3, t4, t5, CStr(t6), CStr(t7), t8, t9, t10, t11, t12, CStr(t13), CStr(t14), CStr(t15), CStr(t16), CStr(t17), CStr(t18), CStr(t19), CStr(t20), CStr(t21), DecStr(t22), DecStr(t23), DecStr(t24), DecStr(t25), DecStr(t26), DecStr(t27), DecStr(t28), DecStr(t29), DecStr(t30), DecStr(t31), DecStr(t32), DecStr(t33), DecStr(t34), DecStr(t35), DecStr(t36), DecStr(t37), DecStr(t38), DecStr(t39), CStr(t40), CStr(t41), t42, t43, DecStr(t44), t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71}
        ' Builds "insert into <table> values ( @p1,@p2,...,@p71)". The placeholder count follows
        ' the length of values, so adding an element to the array adds a placeholder
        ' automatically.
        Dim str As String = "insert into " & table_name & " values ( @p1"
        For p As Integer = 2 To values.Length
            str &= ",@p" & p
        Next
        str &= ")"
        Dim oCmdx As New SqlCommand(str, oCmd.Connection)
        ' Parameter @pN takes element N-1. A null string becomes an empty string rather than a
        ' missing parameter.
        For p As Integer = 1 To values.Length
            oCmdx.Parameters.AddWithValue("@p" & p, If(values(p - 1), ""))
        Next
        Try
            ' The connection stays open only for the single execute. Finally closes it whether the
            ' insert succeeds or fails.
            oCmd.Connection.Open()
            oCmdx.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Cedar Ledger - A2246")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Example: 1234.5 becomes "1234.5" even where the current culture would write "1234,5", so the
    ''' server parses it the same way on every machine.
    ''' </summary>
    Private Function DecStr(ByVal d As Decimal) As String
        Return d.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        Dim str As String = "insert into " & table_name & " values ( @p1"
        For p As Integer = 2 To values.Length
            str &= ",@p" & p
        Next
        str &= ")"
        Dim oCmdx As New SqlCommand(str, oCmd.Connection)
        For p As Integer = 1 To values.Length
            oCmdx.Parameters.AddWithValue("@p" & p, If(values(p - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmdx.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Cedar Ledger - A4612")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared fields des (a code) and level1 (a level) for a new entry with number
    ''' g_number under the parent father_name.
    ''' </summary>
    Sub sfractionx(ByVal father_name As String, ByVal g_number As String)
        Try
            des = 0
            ' An empty father_name makes a top-level code. For example g_number "5" gives des
            ' "0005" and level1 1. Visual Basic also treats Nothing as equal to "" here.
            If father_name = "" Then
                des = "000" & g_number
                level1 = 1
            Else
                strSQL3 = "select * from treetable1 where mcom = @father"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@father", father_name)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' When several rows share the parent's mcom, the last one (index kk3) supplies
                ' mfraction and flength.
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    d = data_row3.Item("mfraction")
                    level = data_row3.Item("flength")
                    level1 = level + 1
                    ' Example: mfraction "0005" with flength 1 and g_number "2" gives des "00052"
                    ' and level1 2.
                    des = d & g_number
                Else
                    ' An unknown parent gives "0" & g_number, and level1 copies whatever level
                    ' already held from earlier calls.
                    des = "0" & g_number
                    level1 = level
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Cedar Ledger - A2244")
        End Try
    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs)

    End Sub

    ''' <summary>
    ''' After ExpandAll every node is open, so toggling each second-level node closes it. The tree
    ''' then shows roots and their children only. nb is flipped on each click.
    ''' </summary>
    Private Sub Label61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label61.Click
        TreeView1.ExpandAll()
        For Each n As TreeNode In TreeView1.Nodes
            n.Expand()
        Next
        For Each n As TreeNode In TreeView1.Nodes
            For Each m As TreeNode In n.Nodes
                m.Toggle()
            Next
        Next
        nb = Not (nb)
    End Sub

    ''' <summary>
    ''' Opens the first two levels, then toggles each third-level node. Without a prior ExpandAll,
    ''' each of those nodes flips from its current state: open ones close and closed ones open.
    ''' </summary>
    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        For Each n As TreeNode In TreeView1.Nodes
            n.Expand()
        Next
        For Each n As TreeNode In TreeView1.Nodes
            For Each m As TreeNode In n.Nodes
                m.Expand()
            Next
        Next
        For Each n As TreeNode In TreeView1.Nodes
            For Each m As TreeNode In n.Nodes
                For Each x As TreeNode In m.Nodes
                    x.Toggle()
                Next
            Next
        Next
        nb = Not (nb)
    End Sub

    ''' <summary>
    ''' Like Label24 one level deeper: opens three levels, then flips each fourth-level node's state
    ''' and flips nb.
    ''' </summary>
    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        For Each n As TreeNode In TreeView1.Nodes
            n.Expand()
        Next
        For Each n As TreeNode In TreeView1.Nodes
            For Each m As TreeNode In n.Nodes
                m.Expand()
            Next
        Next
        For Each n As TreeNode In TreeView1.Nodes
            For Each m As TreeNode In n.Nodes
                For Each x As TreeNode In m.Nodes
                    x.Expand()
                Next
            Next
        Next
        For Each n As TreeNode In TreeView1.Nodes
            For Each m As TreeNode In n.Nodes
                For Each x As TreeNode In m.Nodes
                    For Each e2 As TreeNode In x.Nodes
                        e2.Toggle()
                    Next
                Next
            Next
        Next
        nb = Not (nb)
    End Sub

    Private Sub TextBox58_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox58.TextChanged
        ' Val reads the leading number, so "150" resets the box to 0, while text with no leading
        ' number counts as 0 and is kept. Writing "0" raises this event again but stops there,
        ' because 0 is not above 100.
        If Val(TextBox58.Text.Trim) > 100 Then
            TextBox58.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Same cap as TextBox58. Any value above 100 is replaced by 0.
    ''' </summary>
    Private Sub TextBox44_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox44.TextChanged
        If Val(TextBox44.Text.Trim) > 100 Then
            TextBox44.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Checking RadioButton5 shows the same set of 22 labels that RadioButton4 hides, including the
    ''' clickable Label40.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked Then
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
        ElseIf RadioButton5.Checked Then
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

    ''' <summary>
    ''' Checking RadioButton4 hides those 22 labels. Together the two buttons switch the group on
    ''' and off.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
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
        ElseIf RadioButton4.Checked Then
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

    ''' <summary>
    ''' The Form35 instance is created before the check. When umatmovs is 0 it is never shown, and
    ''' the click does nothing visible.
    ''' </summary>
    Private Sub إظهارحركةالمادةToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles إظهارحركةالمادةToolStripMenuItem.Click
        Dim info As New Form35()
        If umatmovs = 0 Then
            Exit Sub
        Else
            ' The form is shown first, and then selected_mat is placed in its TextBox1.
            info.Show()
            info.TextBox1.Text = selected_mat
        End If
    End Sub

End Class
