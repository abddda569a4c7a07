' Holds an account lookup for a form and a cleanup routine for account-movement tables, all
' working through SqlDataAdapter fills into fresh DataSets and short-lived SqlConnections. When
' TextBox1 loses focus, the typed code is matched against treetable. A single hit fills the box,
' shows the latest bchek date and balance, and runs ToolStripButton1_Click; several hits are
' offered in ListBox2 for the user to choose. chek_acounts walks every row of a named table and
' removes, through delet_record1, each row whose bkind and bnumber have no matching document in
' the table that kind maps to. att_q counts drarador_ph01 rows for a given taa04 value. Row counts
' are kept as last-row indexes (count minus one) throughout, so -1 means an empty result.
Imports System.Data.SqlClient
Partial Public Class Form16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' chek_acounts uses the 33 group for the scanned table and the 34 group for the per-row lookup
    ''' of the source document. Inside that method, locals named data_adapter35 and data_set35 hide
    ''' these fields, so only data_row35, strSQL35 and kk35 of the 35 group are fields there. Each
    ''' call overwrites them.
    ''' </summary>
    Dim data_adapter35 As SqlDataAdapter
    Dim data_adapter34 As SqlDataAdapter
    Dim data_adapter33 As SqlDataAdapter
    Dim data_set35 As DataSet
    Dim data_set34 As DataSet
    Dim data_set33 As DataSet
    Dim data_row35, data_row33 As DataRow
    Dim strSQL35 As String
    Dim query34 As String
    Dim query33 As String
    ''' <summary>
    ''' Every kk field stores Rows.Count - 1, the index of the last row, so -1 marks an empty result
    ''' and 0 exactly one row.
    ''' </summary>
    Dim kk35 As Integer
    Dim kk34 As Integer
    Dim kk33 As Integer
    ''' <summary>
    ''' Holds the bnumber of the row chek_acounts is checking; it passes through Modify_num before
    ''' going into most lookup queries.
    ''' </summary>
    Dim num As Integer
    Dim bill As String
    Dim query1 As String
    ''' <summary>
    ''' data_adapter1 is shared: TextBox1_Leave uses it for the treetable searches and then for the
    ''' bchek lookup, whose results land in data_set1, data_row1 and kk1.
    ''' </summary>
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As DataSet
    Dim data_row1 As DataRow
    Dim kk1 As Integer

    ''' <summary>
    ''' Ticked by TextBox1_Leave when the single matched account has at least one bchek row.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Returns the number of drarador_ph01 rows whose taa04 equals t2, but only when t1 is the
    ''' literal shown below. With no declared return type the result is an Object, so three matching
    ''' rows give kk20 = 2 and a result of 3. On a database error a message box is shown and the
    ''' caller gets Nothing.
    ''' </summary>
    Public Function att_q(ByVal t1 As String, ByVal t2 As String)
        Try

            Dim j As Integer
            If t1 = "قيد" Then
                strSQL20 = "select * from drarador_ph01 where taa04 = @taa04 order by serial"
                data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                ' A null t2 is sent as an empty string, so the query still runs and matches rows
                ' whose taa04 is empty.
                data_adapter20.SelectCommand.Parameters.AddWithValue("@taa04", If(t2, ""))
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                j = kk20 + 1
            Else
                j = 0
                ' Leaving here skips the assignment below, so for any other t1 the caller receives
                ' Nothing rather than j.
                Exit Function
            End If
            att_q = j
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5618")
        End Try

    End Function

    ''' <summary>
    ''' Resolves the typed account when the box loses focus, in two passes. The first is an exact
    ''' match on acom or trea13; the second is a substring search on trea9, used when the exact pass
    ''' does not return exactly one row.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Try
            Dim data_set As New DataSet

            ' Cleared first so choices left from an earlier search never mix with new ones.
            ListBox2.Items.Clear()
            Dim strSQL11, ee As String
            Dim kk, j2 As Integer
            ee = TextBox1.Text.Trim
            ' A blank or all-space entry hides the choice list and does nothing else.
            If ee = "" Then

                ListBox2.Visible = False
                Exit Sub
            Else
                ' AND binds tighter than OR, so this reads as (acom = @ee AND cchek <> 2) OR
                ' (trea13 = @ee AND cchek <> 2), which excludes cchek 2 rows from both sides.
                strSQL11 = "select * from treetable where acom = @ee AND cchek <> 2 or trea13 = @ee AND cchek <> 2 order by aname asc"

                data_adapter1 = New SqlDataAdapter(strSQL11, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@ee", ee)
                data_set = New DataSet

                data_adapter1.Fill(data_set)

                kk = data_set.Tables(0).Rows.Count - 1

                ' Exactly one exact match ends the handler here with the text left as typed and no
                ' labels updated. Zero or several exact matches fall through to the broader search
                ' below.
                If kk = 0 Then
                    ListBox2.Visible = False
                    Exit Sub

                End If

            End If


            Dim data_rw As DataRow

            If TextBox1.Text <> "" Then

                ' Substring search: a typed value of 12 matches trea9 values such as 120 or A12B,
                ' while rows with cchek 2 stay excluded.
                strSQL11 = "select * from treetable where trea9 like '%' + @ee + '%' AND cchek <> 2 order by aname asc"
            Else
                strSQL11 = "select * from treetable where cchek <> 2 order by fraction asc"
            End If

            data_adapter1 = New SqlDataAdapter(strSQL11, CSUD)
            ' The parameter is added for both query texts; the unfiltered one simply does not
            ' reference it.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@ee", ee)
            data_set = New DataSet

            data_adapter1.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1


            ' No candidate at all: the entry is wiped and focus returns to the box, so the user
            ' must type again.
            If kk < 0 Then
                TextBox1.Focus()
                TextBox1.SelectAll()


                ListBox2.Visible = False
                TextBox1.Text = ""

            ElseIf kk = 0 Then
                ' One candidate: close_lan decides whether the box is rewritten with acom or with
                ' trea13. With any other close_lan value the text stays as typed, and that text
                ' drives the bchek lookup.
                data_rw = data_set.Tables(0).Rows(kk)
                If close_lan = "1" Or close_lan = "3" Then
                    TextBox1.Text = data_rw.Item("acom")
                ElseIf close_lan = "2" Then
                    TextBox1.Text = data_rw.Item("trea13")
                End If

                ' Ascending bdate order puts the latest entry last, which is why the row at index
                ' kk1 is the one read below.
                query1 = "select * from bchek where acount = @acount order by bdate asc"
                data_adapter1 = New SqlDataAdapter(query1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@acount", TextBox1.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1

                ' No bchek rows: both labels are blanked, while CheckBox1 and the date picker keep
                ' their previous values.
                If kk1 < 0 Then
                    Label23.Text = ""
                    Label21.Text = ""
                Else
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    Label23.Text = data_row1.Item("bdate")
                    DateTimePicker1.Text = data_row1.Item("bdate")
                    Dim tt As Decimal = data_row1.Item("balance")
                    ' The balance is shaped by the countn pattern and then parsed back to Double.
                    ' If countn were 0.00, a balance of 12.5 would become the string 12.50 and
                    ' then show as 12.5.
                    Label21.Text = CDbl(Format(tt, countn))
                    CheckBox1.Checked = True
                End If
                ListBox2.Visible = False
                ' With the account settled, the toolbar action runs, receiving this event's sender
                ' and arguments.
                ToolStripButton1_Click(sender, e)
            ElseIf kk > 0 Then


                ' Several candidates: each row adds one item, so kk = 2 yields three items. A
                ' close_lan outside 1, 2 and 3 adds nothing.
                For j2 = 0 To kk
                    data_rw = data_set.Tables(0).Rows(j2)
                    If close_lan = "1" Or close_lan = "3" Then
                        ListBox2.Items.Add(data_rw.Item("acom"))
                    ElseIf close_lan = "2" Then
                        ListBox2.Items.Add(data_rw.Item("trea13"))
                    End If

                Next

                ListBox2.Visible = True
                ListBox2.BringToFront()


                ' Focus moves into the list so the user can pick the account from it.
                ListBox2.Focus()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1051")
        End Try
    End Sub

    ''' <summary>
    ''' Scans every row of the table named by names and deletes the rows whose source document no
    ''' longer exists. Which table holds that document is decided by the row's bkind.
    ''' </summary>
    Sub chek_acounts(ByVal names As String, ByVal t1 As String)
        ' These locals hide the fields of the same names for the whole method.
        Dim data_adapter35 As SqlDataAdapter
        Dim data_set35 As DataSet
        Dim i1 As Integer
        Try
            names = Modify_table(names)
            names = Modify_table(names)
            names = Modify_table(names)
            Dim strSQL12 As String
            ' Loads the entire table, so one lookup query follows for every row with a recognised
            ' bkind.
            strSQL12 = "select * from " & names & ""
            data_adapter33 = New SqlDataAdapter(strSQL12, CSUD)
            data_set33 = New DataSet
            data_adapter33.Fill(data_set33)
            kk33 = data_set33.Tables(0).Rows.Count - 1
            If kk33 >= 0 Then
                For i = 0 To kk33
                    data_row33 = data_set33.Tables(0).Rows(i)

                    ' The three sale kinds all check bill2. When the row carries a non-empty
                    ' acunt11, the lookup also requires bill40 to equal it, so a bill under a
                    ' different acunt11 counts as missing.
                    If data_row33("bkind") = "مبيع نقدي" Or data_row33("bkind") = "مبيع آجل" Or data_row33("bkind") = "مبيع بطاقة" Then
                        num = data_row33("bnumber")
                        If num = 235 Then
                            num = num
                        End If
                        If data_row33("acunt11") = "" Then
                            query34 = "select * from bill2 where bnumber = " & "'" & Modify_num(num) & "'"
                        Else
                            query34 = "select * from bill2 where bnumber = " & "'" & Modify_num(num) & "'" & " and bill40 = @bill40"
                        End If


                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        If data_row33("acunt11") <> "" Then
                            data_adapter34.SelectCommand.Parameters.AddWithValue("@bill40", data_row33("acunt11"))
                        End If
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        ' No matching document: the row is removed from the scanned table by
                        ' bnumber and bkind, so rows with the same number but another kind
                        ' survive. The loop keeps working on its loaded copy, so the deletion does
                        ' not shift later indexes.
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "مرتجع مبيع نقدي" Then
                        ' The branches below follow the same pattern with other source tables.
                        ' Sales returns use bill3, purchases use bill, and purchase returns use
                        ' bill4; the remaining kinds use bill5, bond2, bond3, bond6, bond1, bond4
                        ' and bill9.
                        num = data_row33("bnumber")
                        query34 = "select * from bill3 where bnumber = " & "'" & Modify_num(num) & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "مرتجع مبيع آجل" Then
                        num = data_row33("bnumber")
                        query34 = "select * from bill3 where bnumber = " & "'" & Modify_num(num) & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "شراء نقدي" Then
                        num = data_row33("bnumber")
                        query34 = "select * from bill where bnumber = " & "'" & Modify_num(num) & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "شراء آجل" Then
                        num = data_row33("bnumber")
                        query34 = "select * from bill where bnumber = " & "'" & Modify_num(num) & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "مرتجع شراء نقدي" Then
                        num = data_row33("bnumber")
                        query34 = "select * from bill4 where bnumber = " & "'" & Modify_num(num) & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "مرتجع شراء آجل" Then
                        num = data_row33("bnumber")
                        query34 = "select * from bill4 where bnumber = " & "'" & Modify_num(num) & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "أول مدة" Then
                        num = data_row33("bnumber")
                        query34 = "select * from bill5 where bnumber = " & "'" & Modify_num(num) & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "قبض" Then
                        num = data_row33("bnumber")
                        query34 = "select * from bond2 where bnumber = " & "'" & Modify_num(num) & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "دفع" Then
                        num = data_row33("bnumber")
                        query34 = "select * from bond3 where bnumber = " & "'" & Modify_num(num) & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "ميزانية" Then
                        num = data_row33("bnumber")
                        query34 = "select * from bond6 where bnumber = " & "'" & Modify_num(num) & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "قيد" Then
                        num = data_row33("bnumber")
                        ' A zero-numbered entry is purged before the normal check. Every bond1
                        ' line numbered 0 with bon4 k1 names an account table in acount, and the
                        ' matching rows are removed from each of those tables, then from bond1 and
                        ' daily.
                        If num = 0 Then
                            strSQL35 = "select * from bond1 where bnumber = " & "'" & num & "'" & " and bon4=" & "'" & "k1" & "'"

                            data_adapter35 = New SqlDataAdapter(strSQL35, CSUD)
                            data_set35 = New DataSet
                            data_adapter35.Fill(data_set35)
                            kk35 = data_set35.Tables(0).Rows.Count - 1
                            Dim aname As String
                            If kk35 >= 0 Then
                                For i1 = 0 To kk35
                                    data_row35 = data_set35.Tables(0).Rows(i1)
                                    aname = data_row35("acount")
                                    aname = Modify_table(aname)
                                    aname = Modify_table(aname)
                                    aname = Modify_table(aname)
                                    delet_record1(aname, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                                Next i1
                                delet_record1("bond1", "bnumber", data_row33("bnumber"), "bon4", "k1")
                                ' daily rows are matched on daily8 and on a mony value equal to
                                ' the kind literal.
                                delet_record1("daily", "daily8", data_row33("bnumber"), "mony", "قيد")

                            End If

                        End If

                        ' For a zero number the purge above has just removed these bond1 rows, so
                        ' this lookup finds nothing and the row in names is deleted as well.
                        query34 = "select * from bond1 where bnumber = " & "'" & Modify_num(num) & "'" & " and bon4=" & "'" & "k1" & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "يومية" Then
                        num = data_row33("bnumber")
                        query34 = "select * from bond4 where bnumber = " & "'" & Modify_num(num) & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "فاتورة تصنيع" Then
                        num = data_row33("bnumber")
                        ' This kind is matched on bill901 instead of bnumber.
                        query34 = "select * from bill9 where bill901 = " & "'" & Modify_num(num) & "'"

                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_set34 = New DataSet

                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 < 0 Then
                            delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                        ElseIf kk34 >= 0 Then
                        End If
                    ElseIf data_row33("bkind") = "" Then
                        delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                    ElseIf data_row33("bkind") = " " Then
                        delet_record1(names, "bnumber", data_row33("bnumber"), "bkind", data_row33("bkind"))
                    End If



                Next i

            End If
        Catch ex As Exception
            ' An exception stops the scan at the current row, and deletions already made stay in
            ' place. Failures inside delet_record1 are caught there and do not stop the loop.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2590")
        End Try
    End Sub
    ''' <summary>
    ''' Empties table_name entirely, placing the name directly in the SQL text. The connection is
    ''' built from CSQD, whereas the other queries here use CSUD.
    ''' </summary>
    Sub delet_record(ByVal table_name As String)
        ' oCmd only carries the connection; the command that actually runs is com.
        oCmd = New SqlClient.SqlCommand

        oCmd.Connection = _
            New System.Data.SqlClient.SqlConnection(CSQD)
        Dim strSQL6 As String
        strSQL6 = "delete from " & table_name
        Dim com As New SqlClient.SqlCommand(strSQL6, oCmd.Connection)
        Try
            oCmd.Connection.Open()

            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1557")
        Finally
            ' Closed in Finally so the connection is released even when the delete fails.
            oCmd.Connection.Close()
        End Try


    End Sub
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlClient.SqlCommand

        oCmd.Connection = _
            New System.Data.SqlClient.SqlConnection(CSUD)
        Dim strSQL7 As String
        strSQL7 = "delete from " & table_name & " where " & t1 & " = "
        strSQL7 += "@t2" & " and " & t3 & " = " & "@t4"
        Dim com As New SqlClient.SqlCommand(strSQL7, oCmd.Connection)
        ' Null values are sent as empty strings, so a null argument matches empty-string columns,
        ' never NULL ones.
        com.Parameters.AddWithValue("@t2", If(t2, ""))
        com.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()

            com.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are shown rather than rethrown, so a caller such as chek_acounts carries on
            ' with its next row.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2646")
        Finally
            oCmd.Connection.Close()
        End Try


    End Sub

End Class
