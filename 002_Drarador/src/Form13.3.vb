' Adds and edits rows of the mklfa table, which forms a tree: each row keeps its parent's mklfa2
' value in mklfa9, a depth in mklfa3 and a path code in mklfa4, built from the parent's code plus
' its own mklfa1 padded to seven digits. save numbers, places and inserts a new row under the
' parent named in TextBox16, then sets that parent's mklfa8 to "0". Updatee rewrites the edited
' row by serial and then repairs what depends on it: children's parent links, the depth and code
' of every row under the old code prefix, and copies of the old mklfa2 value in other tables. The
' methods pass results through shared fields such as strSQL2, data_set2, llev, frk, lleve and
' frke, so the order of calls matters.
Imports System.Data.SqlClient
Partial Public Class Form13
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the edited row and then updates rows that depend on it. Any exception aborts the rest
    ''' of the steps at the point it occurs. Steps that have already run stay in the database,
    ''' because none of them share a transaction.
    ''' </summary>
    Public Sub Updatee()
        Try
            ' A non-empty TextBox16 names the parent by its mklfa2 value. The new depth is the
            ' parent's depth plus one, and the new code is the parent's code followed by the
            ' padded number. If no parent row matches, llev and frk keep the values they held
            ' before.
            If TextBox16.Text.Trim <> "" Then
                strSQL2 = "select * from mklfa where mklfa2 = @p1"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@p1", TextBox16.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    llev1 = data_row2.Item("mklfa3")
                    frk1 = data_row2.Item("mklfa4")
                    llev = llev1 + 1
                    ' The text is compared as a number, so a non-numeric TextBox3 throws and is
                    ' caught below. For example, "42" passes the <= 99 test and gives frk1 &
                    ' "0000042".
                    If TextBox3.Text.Trim <= 9 Then
                        frk = frk1 & "000000" & TextBox3.Text.Trim
                    ElseIf TextBox3.Text.Trim <= 99 Then
                        frk = frk1 & "00000" & TextBox3.Text.Trim
                    ElseIf TextBox3.Text.Trim <= 999 Then
                        frk = frk1 & "0000" & TextBox3.Text.Trim
                    ElseIf TextBox3.Text.Trim <= 9999 Then
                        frk = frk1 & "000" & TextBox3.Text.Trim
                    ElseIf TextBox3.Text.Trim <= 99999 Then
                        frk = frk1 & "00" & TextBox3.Text.Trim
                    ElseIf TextBox3.Text.Trim <= 999999 Then
                        frk = frk1 & "0" & TextBox3.Text.Trim
                    Else
                        frk = frk1 & TextBox3.Text.Trim
                    End If
                End If
            Else
                ' With no parent the row is a root at depth 1, and its code is only the padded
                ' number, such as "0000007" for "7".
                llev = 1
                frk1 = ""
                If TextBox3.Text.Trim <= 9 Then
                    frk = frk1 & "000000" & TextBox3.Text.Trim
                ElseIf TextBox3.Text.Trim <= 99 Then
                    frk = frk1 & "00000" & TextBox3.Text.Trim
                ElseIf TextBox3.Text.Trim <= 999 Then
                    frk = frk1 & "0000" & TextBox3.Text.Trim
                ElseIf TextBox3.Text.Trim <= 9999 Then
                    frk = frk1 & "000" & TextBox3.Text.Trim
                ElseIf TextBox3.Text.Trim <= 99999 Then
                    frk = frk1 & "00" & TextBox3.Text.Trim
                ElseIf TextBox3.Text.Trim <= 999999 Then
                    frk = frk1 & "0" & TextBox3.Text.Trim
                Else
                    frk = frk1 & TextBox3.Text.Trim
                End If
            End If
            ' close_lan picks which column old_mg is matched against. Any other value leaves
            ' strSQL12 as it was before.
            If close_lan = "1" Or close_lan = "3" Then
                strSQL12 = "select * from mklfa where mklfa9 = @p1"
            ElseIf close_lan = "2" Then
                strSQL12 = "select * from mklfa where mklfa10 = @p1"
            End If

            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@p1", old_mg & "")
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 >= 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
            End If
            ' The arguments map in order to mklfa1 through mklfa20, and ser_lod picks the row by
            ' serial. CDbl throws on a blank or non-numeric box, so nothing is written unless
            ' every numeric field parses.
            update_44("mklfa", TextBox3.Text.Trim, TextBox5.Text.Trim, llev, frk, Val(CDbl(TextBox1.Text.Trim)), TextBox2.Text.Trim, ch2, nh, TextBox16.Text.Trim, TextBox4.Text.Trim, TextBox16.Text.Trim, mtgrr, Val(CDbl(TextBox11.Text.Trim)), Val(CDbl(TextBox12.Text.Trim)), Val(CDbl(TextBox8.Text.Trim)), Val(CDbl(TextBox9.Text.Trim)), Val(CDbl(TextBox6.Text.Trim)), Val(CDbl(TextBox10.Text.Trim)), Val(CDbl(TextBox7.Text.Trim)), "", ser_lod)
            ' Children point at this row through mklfa9 holding its old mklfa2. They are
            ' re-pointed one row at a time by serial before the code rebuild below, because
            ' get_frk finds each child's parent by matching mklfa9 against mklfa2.
            If old_name <> TextBox5.Text.Trim Then
                strSQL2 = "select * from mklfa where mklfa9 = @p1"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@p1", old_name & "")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                Dim serr As Integer
                For jj2 As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(jj2)
                    serr = data_row2.Item("serial")
                    update1_record("mklfa", "mklfa9", TextBox5.Text.Trim, "serial", serr)
                Next
            End If

            ' And binds tighter than Or, so this reads as (number changed and nh = 0) or parent
            ' changed. Note that old_nu is compared with the untrimmed TextBox3 text.
            If (old_nu <> TextBox3.Text) And nh = 0 Or old_mg <> TextBox16.Text Then
                ' Codes are prefixes of their descendants' codes, so a LIKE on old_frk returns
                ' this row and its whole subtree. For example, old_frk "0000003" matches "0000003"
                ' and "00000030000001".
                strSQL2 = "select * from mklfa where mklfa4 like @p1 + '%'"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@p1", old_frk & "")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                Dim serr As Integer
                For jj2 As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(jj2)
                    ' get_frk reads the parent's current code from the database, and this row was
                    ' already rewritten by update_44, so direct children pick up the new code.
                    ' get_frk works on its own local data set, so the rows being looped over here
                    ' are left untouched.
                    get_frk(data_row2.Item("mklfa1"), data_row2.Item("mklfa9"))
                    serr = data_row2.Item("serial")
                    ' Writes lleve and frke as get_frk left them into mklfa3 and mklfa4 of the row
                    ' with this serial.
                    update_up2("mklfa", "mklfa3", lleve, "mklfa4", frke, "serial", serr)
                Next
            End If
            ' Each call replaces the old value with the new one in the named column of that table.
            ' This keeps other tables that store the value in step with the renamed row.
            If TextBox5.Text.Trim <> old_name Then
                tta("bond1", "bon1", old_name, TextBox5.Text.Trim)
                tta("bond2", "bon1", old_name, TextBox5.Text.Trim)
                tta("bond3", "bon1", old_name, TextBox5.Text.Trim)
                tta("bond4", "bon1", old_name, TextBox5.Text.Trim)
                tta("bond6", "bon1", old_name, TextBox5.Text.Trim)
                tta("bill2", "bill7", old_name, TextBox5.Text.Trim)
                tta("bill", "bill7", old_name, TextBox5.Text.Trim)
                tta("bill3", "bill7", old_name, TextBox5.Text.Trim)
                tta("bill4", "bill7", old_name, TextBox5.Text.Trim)
                tta("bill5", "bill7", old_name, TextBox5.Text.Trim)
                tta("bill9", "bill907", old_name, TextBox5.Text.Trim)
                tta("drarador006", "taa14", old_name, TextBox5.Text.Trim)
                tta("bill12", "bill7", old_name, TextBox5.Text.Trim)
            End If

            ' The tree is rebuilt from the data, so the edited node is found again by its new text
            ' rather than by a node reference.
            lod_tree()
            If TextBox5.Text.Trim <> "" Then
                select_node(TextBox5.Text.Trim)
                TreeView1.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2898")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Selects and expands the first node, in depth-first order, whose Text equals nnode exactly.
    ''' If no node matches, the selection is left as it was. NFI carries the found flag across the
    ''' recursion.
    ''' </summary>
    Public Sub select_node(ByVal nnode As String)
        NFI = 0
        For Each itm As TreeNode In TreeView1.Nodes
            select_node1(itm, nnode)
            If NFI = 1 Then Exit Sub
        Next
    End Sub

    ''' <summary>
    ''' Checks n first and then its children. When a match is found it sets NFI to 1, and every
    ''' caller up the chain stops its loop on seeing that. For example, with roots A and B where A
    ''' has child X, searching "X" returns before B is visited.
    ''' </summary>
    Public Sub select_node1(ByVal n As TreeNode, ByVal t1 As String)
        If t1 = n.Text Then
            TreeView1.SelectedNode = n
            TreeView1.SelectedNode.Expand()
            NFI = 1
            Exit Sub
        Else
            ' A miss resets the flag, but once a match sets it to 1 no further node is visited, so
            ' a later miss never clears it.
            NFI = 0
        End If
        For Each itm As TreeNode In n.Nodes
            select_node1(itm, t1)
            If NFI = 1 Then Exit Sub
        Next
    End Sub
    ''' <summary>
    ''' Finds every row of table t1 whose column t2 equals t3 and sets that column to t4, one row at
    ''' a time by serial. The table and column names are placed into the SQL text and only the
    ''' values are parameters. Each table must therefore have a serial column.
    ''' </summary>
    Public Sub tta(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Try
            strSQL2 = "select * from " & t1 & " where " & t2 & " = @p1"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@p1", t3 & "")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim serr As Integer
            For jj2 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(jj2)
                serr = data_row2.Item("serial")
                update1_record(t1, t2, t4, "serial", serr)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2903")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Computes the depth (lleve) and code (frke) for a row with number t1 and parent key t2.
    ''' Updatee relies on these shared fields to rewrite each row of a subtree.
    ''' </summary>
    Public Sub get_frk(ByVal t1 As String, ByVal t2 As String)
        ' Local, so the parent lookup leaves Updatee's subtree rows in data_set2 and data_row2.
        Dim data_set2 As DataSet, data_row2 As DataRow, kk2 As Integer
        Try
            ' An empty parent key makes the row a root at depth 1.
            If t2 = "" Then
                lleve = 1
                ' Codes are padded to 7 digits, as in save and Updatee. For example, "5" under
                ' a parent coded "0000001" gives "00000010000005", and "25" at root gives
                ' "0000025". Above 9999999 the number is appended unpadded.
                If t1 <= 9 Then
                    frke = "000000" & t1
                ElseIf t1 <= 99 Then
                    frke = "00000" & t1
                ElseIf t1 <= 999 Then
                    frke = "0000" & t1
                ElseIf t1 <= 9999 Then
                    frke = "000" & t1
                ElseIf t1 <= 99999 Then
                    frke = "00" & t1
                ElseIf t1 <= 999999 Then
                    frke = "0" & t1
                Else
                    frke = t1
                End If
            Else
                ' When several rows share the parent key, the last row returned is used. If none
                ' match, lleve and frke keep their earlier values.
                strSQL2 = "select * from mklfa where mklfa2 = @p1"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@p1", t2 & "")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    lleve = data_row2.Item("mklfa3")
                    Dim tfr As String
                    tfr = data_row2.Item("mklfa4")
                    lleve = lleve + 1
                    If t1 <= 9 Then
                        frke = tfr & "000000" & t1
                    ElseIf t1 <= 99 Then
                        frke = tfr & "00000" & t1
                    ElseIf t1 <= 999 Then
                        frke = tfr & "0000" & t1
                    ElseIf t1 <= 9999 Then
                        frke = tfr & "000" & t1
                    ElseIf t1 <= 99999 Then
                        frke = tfr & "00" & t1
                    ElseIf t1 <= 999999 Then
                        frke = tfr & "0" & t1
                    Else
                        frke = tfr & t1
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2901")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites mklfa1 through mklfa20 of the row whose serial equals t21. Every value is sent as
    ''' a string parameter, and &amp; "" turns Nothing into an empty string. The connection is
    ''' closed in Finally, even when the update fails.
    ''' </summary>
    Public Sub update_44(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = _
              "update " & table_name & " set mklfa1 = @t1, mklfa2 = @t2, mklfa3 = @t3, mklfa4 = @t4, mklfa5 = @t5, mklfa6 = @t6, mklfa7 = @t7, mklfa8 = @t8, mklfa9 = @t9, mklfa10 = @t10, mklfa11 = @t11, mklfa12 = @t12, mklfa13 = @t13, mklfa14 = @t14, mklfa15 = @t15, mklfa16 = @t16, mklfa17 = @t17, mklfa18 = @t18, mklfa19 = @t19, mklfa20 = @t20 where serial = @t21"
        Dim oCommand As New SqlCommand(strSQL, oCmd.Connection)
        ' The array's position i becomes parameter @t(i+1), so t21 binds to @t21 in the where
        ' clause.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21}
        For i As Integer = 0 To values.Length - 1
            oCommand.Parameters.AddWithValue("@t" & (i + 1), values(i) & "")
        Next
        Try
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2900")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Computes the next number, depth and code for a new row, inserts it, and then sets the
    ''' parent's mklfa8 to "0". The new row itself gets 1 in mklfa8 through ham.
    ''' </summary>
    Public Sub save()
        Try
            If TextBox16.Text.Trim <> "" Then
                ' Siblings share the parent's key in mklfa9. Ordering by the padded code puts the
                ' highest-numbered sibling last, and the new number is its mklfa1 plus one. For
                ' example, a last sibling numbered 7 gives 8.
                strSQL1 = "select * from mklfa where mklfa9 = @p1 order by mklfa4"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@p1", TextBox16.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    TextBox3.Text = data_row1.Item("mklfa1") + 1
                Else
                    ' With no siblings yet, the number comes from the row keyed by select_k, with
                    ' "01" appended as text. For example, mklfa1 of 3 gives "301", which is then
                    ' padded to "0000301".
                    strSQL1 = "select * from mklfa where mklfa2 = @p1"
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@p1", select_k & "")
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    If kk1 >= 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        TextBox3.Text = data_row1.Item("mklfa1") & "01"
                    End If
                End If
                ' This is the same parent lookup and padding that Updatee uses, applied to the
                ' number just placed in TextBox3.
                strSQL2 = "select * from mklfa where mklfa2 = @p1"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@p1", TextBox16.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    llev1 = data_row2.Item("mklfa3")
                    frk1 = data_row2.Item("mklfa4")
                    llev = llev1 + 1
                    If TextBox3.Text.Trim <= 9 Then
                        frk = frk1 & "000000" & TextBox3.Text.Trim
                    ElseIf TextBox3.Text.Trim <= 99 Then
                        frk = frk1 & "00000" & TextBox3.Text.Trim
                    ElseIf TextBox3.Text.Trim <= 999 Then
                        frk = frk1 & "0000" & TextBox3.Text.Trim
                    ElseIf TextBox3.Text.Trim <= 9999 Then
                        frk = frk1 & "000" & TextBox3.Text.Trim
                    ElseIf TextBox3.Text.Trim <= 99999 Then
                        frk = frk1 & "00" & TextBox3.Text.Trim
                    ElseIf TextBox3.Text.Trim <= 999999 Then
                        frk = frk1 & "0" & TextBox3.Text.Trim
                    Else
                        frk = frk1 & TextBox3.Text.Trim
                    End If
                End If
            Else

                llev = 1
                frk1 = ""
                If TextBox3.Text.Trim <= 9 Then
                    frk = frk1 & "000000" & TextBox3.Text.Trim
                ElseIf TextBox3.Text.Trim <= 99 Then
                    frk = frk1 & "00000" & TextBox3.Text.Trim
                ElseIf TextBox3.Text.Trim <= 999 Then
                    frk = frk1 & "0000" & TextBox3.Text.Trim
                ElseIf TextBox3.Text.Trim <= 9999 Then
                    frk = frk1 & "000" & TextBox3.Text.Trim
                ElseIf TextBox3.Text.Trim <= 99999 Then
                    frk = frk1 & "00" & TextBox3.Text.Trim
                ElseIf TextBox3.Text.Trim <= 999999 Then
                    frk = frk1 & "0" & TextBox3.Text.Trim
                Else
                    frk = frk1 & TextBox3.Text.Trim
                End If
            End If
            ham = 1
            Dim ra1, ra2 As String
            ' The parent row's mklfa2 and mklfa10 are copied into the new row's mklfa9 and
            ' mklfa11. If there is no parent, or no row is found, both are empty.
            If TextBox16.Text.Trim <> "" Then
                ' close_lan decides whether TextBox16 is matched against mklfa2 or mklfa10. Any
                ' other value reuses whatever strSQL12 held before.
                If close_lan = "1" Or close_lan = "3" Then
                    strSQL12 = "select * from mklfa where mklfa2 = @p1"
                ElseIf close_lan = "2" Then
                    strSQL12 = "select * from mklfa where mklfa10 = @p1"
                End If
                data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@p1", TextBox16.Text.Trim)
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
                If kk12 >= 0 Then
                    data_row12 = data_set12.Tables(0).Rows(kk12)
                    ra1 = data_row12.Item("mklfa2")
                    ra2 = data_row12.Item("mklfa10")
                Else
                    ra1 = ""
                    ra2 = ""
                End If
            Else
                ra1 = ""
                ra2 = ""
            End If
            ' The arguments go positionally into mklfa1 through mklfa20, in the same order that
            ' update_44 uses. CDbl throws on a blank or non-numeric box before anything is
            ' inserted.
            insert_record11("mklfa", TextBox3.Text.Trim, TextBox5.Text.Trim, llev, frk, Val(CDbl(TextBox1.Text.Trim)), TextBox2.Text.Trim, ch2, ham, ra1, TextBox4.Text.Trim, ra2, mtgrr, Val(CDbl(TextBox11.Text.Trim)), Val(CDbl(TextBox12.Text.Trim)), Val(CDbl(TextBox8.Text.Trim)), Val(CDbl(TextBox9.Text.Trim)), Val(CDbl(TextBox6.Text.Trim)), Val(CDbl(TextBox10.Text.Trim)), Val(CDbl(TextBox7.Text.Trim)), "")
            If TextBox16.Text.Trim <> "" Then
                ' The parent's mklfa8 is set to "0" only after the insert has run. If the insert
                ' fails, its error is only shown in a message box, so this update still runs.
                update_record31("mklfa", "mklfa8", "0", "mklfa2", TextBox16.Text.Trim)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2894")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' A single-column update that sets column t1 to t2 on every row where column t3 equals t4. The
    ''' table and column names are placed into the SQL text, and only the two values are parameters.
    ''' </summary>
    Public Sub update_record31(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim strSQL As String = _
                  "update " & table_name & " set " & t1 & " = @v1 where " & t3 & " = @v2"
            Dim oCommand As New SqlCommand(strSQL, oCmd.Connection)
            oCommand.Parameters.AddWithValue("@v1", t2 & "")
            oCommand.Parameters.AddWithValue("@v2", t4 & "")
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4444")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row without a column list. The twenty values must match the number and order of
    ''' the table's columns that take values. Each value is bound as a string, and errors are shown
    ''' in a message box rather than raised.
    ''' </summary>
    Public Sub insert_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = _
              "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20)"
        Dim oCommand As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
        For i As Integer = 0 To values.Length - 1
            oCommand.Parameters.AddWithValue("@t" & (i + 1), values(i) & "")
        Next
        Try
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2895")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
