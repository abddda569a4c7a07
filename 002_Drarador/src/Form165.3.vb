' Shows a report grid with total labels, lets the user pick a treetable acom value, and finds rows
' in the grid. Button5 shows or hides extra columns and labels. When it shows them, it checks that
' three groups of label totals add up and marks each result with one of a pair of labels. Typing
' in TextBox1 runs a treetable lookup that fills ListBox2; Enter, Escape or a double click then
' hand a value back to TextBox1. Button6 walks the rows counted by lap_datagridveiw1, resuming
' after the last hit held in mtgg, while r_print_photo empties hamzaphp through delet_hamzaphp and
' stores one logo image there.
Imports System.Data.SqlClient
Partial Public Class Form165
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents Label6 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label49 As Label

    ''' <summary>
    ''' data_adapter2 and data_row2 are replaced on each lookup and row read; nothing keeps them
    ''' between calls.
    ''' </summary>
    Dim data_adapter2 As SqlDataAdapter
    Dim data_row2 As DataRow

    ''' <summary>
    ''' cr11 holds the last filled row index set by lap_datagridveiw1, and i_n1 to i_n5 hold the
    ''' five searched cells of the row being tested.
    ''' </summary>
    Dim cr11 As Integer
    Dim i_n1, i_n2, i_n3, i_n4, i_n5 As String
    ''' <summary>
    ''' mtgg keeps the index of the last match as text, and "-1" means the next search starts from
    ''' the top row.
    ''' </summary>
    Dim mtgg As String = "-1"

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The button caption is the state: one caption means the analysis is hidden and the other
        ' that it is shown, and each branch swaps it.
        If Button5.Text = "عرض تحليل المبيعات" Then
            Button5.Text = "اخفاء تحليل المبيعات"
            Column15.Visible = True
            Column16.Visible = True
            Column17.Visible = True
            Column25.Visible = True
            Label11.Visible = True
            Label12.Visible = True
            Label13.Visible = True
            Label14.Visible = True
            Label16.Visible = True
            Label17.Visible = True

            Label32.Visible = True
            Label42.Visible = True

            Label31.Visible = True
            Label41.Visible = True

            Label30.Visible = True
            Label40.Visible = True

            Dim sisi123 As Decimal
            ' The label texts must parse as numbers, since CDbl rejects other text. For example,
            ' 100 + 50 + 25 gives 175, so if Label6 shows 175 then Label44 appears, and otherwise
            ' Label45 does.
            sisi123 = Val(CDbl(Label12.Text.Trim)) + Val(CDbl(Label14.Text.Trim)) + Val(CDbl(Label17.Text.Trim))
            If Val(CDbl(Label6.Text.Trim)) = sisi123 Then
                Label44.Visible = True
                Label45.Visible = False
            Else
                Label44.Visible = False
                Label45.Visible = True
            End If

            ' This is the same check for a second group: Label36 against Label32 + Label31 +
            ' Label30, with Label47 shown when equal and Label46 when not.
            If CDec(Label36.Text.Trim) = CDec(Label32.Text.Trim) + CDec(Label31.Text.Trim) + CDec(Label30.Text.Trim) Then
                Label47.Visible = True
                Label46.Visible = False
            Else
                Label47.Visible = False
                Label46.Visible = True
            End If
            ' A third group compares Label43 with Label42 + Label41 + Label40, shown through
            ' Label49 for equal and Label48 for different.
            If CDec(Label43.Text.Trim) = CDec(Label42.Text.Trim) + CDec(Label41.Text.Trim) + CDec(Label40.Text.Trim) Then
                Label49.Visible = True
                Label48.Visible = False
            Else
                Label49.Visible = False
                Label48.Visible = True
            End If

        ElseIf Button5.Text = "اخفاء تحليل المبيعات" Then
            ' Hiding also clears every match and mismatch label that the show branch may have set,
            ' so no stale mark stays visible.
            Button5.Text = "عرض تحليل المبيعات"
            Column15.Visible = False
            Column16.Visible = False
            Column17.Visible = False
            Column25.Visible = False
            Label11.Visible = False
            Label12.Visible = False
            Label13.Visible = False
            Label14.Visible = False
            Label16.Visible = False
            Label17.Visible = False

            Label44.Visible = False
            Label45.Visible = False

            Label32.Visible = False
            Label42.Visible = False

            Label31.Visible = False
            Label41.Visible = False

            Label30.Visible = False
            Label40.Visible = False

            Label47.Visible = False
            Label46.Visible = False

            Label49.Visible = False
            Label48.Visible = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DateTimePicker1.Value = ffdate
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DateTimePicker2.Value = Now()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' After stepping back one day, the end picker copies the new start, so the range covers
        ' that single day.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The same one-day range, moved one day forward.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim mok As String
            mok = Trim(TextBox1.Text)
            ListBox2.Items.Clear()

            If mok <> "" Then
                ' The exact lookup runs first. Exactly one row (kk1 = 0) means the text is already
                ' a full acom, so the list is hidden; zero or several rows fall through to the
                ' partial search. Both queries skip rows whose cchek is 2.
                strSQL1 = "select * from treetable where acom = @acom " & "AND cchek <> 2 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", mok)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk1 = data_set2.Tables(0).Rows.Count - 1
                If kk1 = 0 Then
                    ListBox2.Visible = False
                Else
                    ' The wildcards are joined around the parameter inside the SQL, so the typed
                    ' text can match anywhere in acom while still being sent as a parameter;
                    ' typing 12 would list both 120 and 312.
                    strSQL1 = "select * from treetable where acom like '%' + @acom + '%' " & "AND cchek <> 2 order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", mok)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk1 = data_set2.Tables(0).Rows.Count - 1

                    ' If the partial search finds nothing, the list stays empty and its visibility
                    ' is left as it was.
                    If kk1 >= 0 Then
                        For g As Integer = 0 To kk1
                            data_row2 = data_set2.Tables(0).Rows(g)
                            ListBox2.Items.Add(data_row2("acom"))
                        Next
                        ListBox2.Visible = True
                        ListBox2.BringToFront()
                    End If
                End If
            Else
                ListBox2.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4699")
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            ' Setting TextBox1.Text raises TextChanged, which reruns the lookup for the chosen
            ' value.
            TextBox1.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4700")
        End Try
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ' Selecting item 0 on entry lets Enter take the top match at once, and a single item
            ' is taken with no keypress.
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox1.Text = ListBox2.SelectedItem
            End If
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter reuses the double-click handler, passing the key event as its EventArgs.
            ListBox2_DoubleClick(sender, e)
        End If
        ' Escape closes the list and returns to TextBox1 with its text selected, ready to be
        ' retyped.
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    Sub lap_datagridveiw1()
        Try
            ' Counting runs from row 0 until the first row whose first cell is empty, where CStr
            ' of Nothing also gives "". Three filled rows followed by a blank new row leave cr11
            ' at 2. If the rows run out first, the out-of-range error ends the loop, and the empty
            ' Catch keeps the count reached.
            cr11 = -1
            For gg As Integer = 0 To 10000000
                If CStr(DataGridView2.Rows(gg).Cells(0).Value) = "" Then Exit For
                cr11 = cr11 + 1
            Next gg
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            Call lap_datagridveiw1()
            ' Every click scans rows 0 to cr11 but tests only those after mtgg, deselecting the
            ' others, so repeated clicks step through successive matches.
            For n = 0 To cr11
                ' mtgg is a String, and VB converts it to a number for this comparison, so "-1"
                ' lets row 0 be tested.
                If n > mtgg Then
                    i_n1 = DataGridView2.Rows(n).Cells("Column11").Value
                    i_n2 = DataGridView2.Rows(n).Cells("Column1").Value
                    i_n3 = DataGridView2.Rows(n).Cells("Column13").Value

                    i_n4 = DataGridView2.Rows(n).Cells("Column6").Value
                    i_n5 = DataGridView2.Rows(n).Cells("Column9").Value

                    ' Column11 and Column6 must equal the search text, while Column1, Column13 and
                    ' Column9 need only contain it. An empty search text therefore matches the
                    ' first tested row through Column1.
                    If i_n1.Trim = TextBox5.Text.Trim Then
                        ' A hit selects the row, scrolls it to the top of the view and stores its
                        ' index in mtgg before leaving the loop.
                        DataGridView2.Rows(n).Selected = True
                        DataGridView2.FirstDisplayedScrollingRowIndex = n
                        mtgg = n
                        Exit For

                    ElseIf i_n2.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView2.Rows(n).Selected = True
                        DataGridView2.FirstDisplayedScrollingRowIndex = n
                        mtgg = n
                        Exit For
                    ElseIf i_n3.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView2.Rows(n).Selected = True
                        DataGridView2.FirstDisplayedScrollingRowIndex = n
                        mtgg = n
                        Exit For
                    ElseIf i_n4.Trim = TextBox5.Text.Trim Then
                        DataGridView2.Rows(n).Selected = True
                        DataGridView2.FirstDisplayedScrollingRowIndex = n
                        mtgg = n
                        Exit For
                    ElseIf i_n5.Trim.Contains(TextBox5.Text.Trim) Then
                        DataGridView2.Rows(n).Selected = True
                        DataGridView2.FirstDisplayedScrollingRowIndex = n
                        mtgg = n
                        Exit For
                    Else
                        DataGridView2.Rows(n).Selected = False
                    End If

                Else
                    DataGridView2.Rows(n).Selected = False
                End If
                ' Reaching the last row without a match scrolls back to the top and resets mtgg to
                ' -1, so the next click starts again from the top. A match on the last row leaves
                ' by Exit For before this check.
                If n = cr11 Then
                    DataGridView2.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4701")
        End Try
    End Sub

    ' ---- Routines of this report; the print ones are as in Form189, the detailed sales journal. ----

    Dim cr12, cr14 As Integer

    ''' <summary>
    ''' cr12 becomes the index of the last filled row of DataGridView2 (the first tab's grid), or -1;
    ''' the count is lap_datagridveiw1's.
    ''' </summary>
    Sub lap_datagridveiw2()
        Try
            cr12 = -1
            For gg As Integer = 0 To 10000000
                If CStr(DataGridView2.Rows(gg).Cells(0).Value) = "" Then Exit For
                cr12 = cr12 + 1
            Next gg
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' cr14 becomes the index of the last filled row of DataGridView1 (the second tab's grid), or
    ''' -1; the same count.
    ''' </summary>
    Sub lap_datagridveiw1_1()
        Try
            cr14 = -1
            For gg As Integer = 0 To 10000000
                If CStr(DataGridView1.Rows(gg).Cells(0).Value) = "" Then Exit For
                cr14 = cr14 + 1
            Next gg
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Puts the logo stored for report r_photo (hamzaph) into hamzaphp, where the report reads it;
    ''' as in Form189, holding the image in a variable since this form has no picture box.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            Dim tmptable As New DataSet
            Dim img As Image
            ' The table is emptied first so that it holds only the image inserted below.
            Call delet_hamzaphp("hamzaphp")
            Dim strSQL As String = "select * from hamzaph where txt = @txt "
            Dim da As New SqlDataAdapter(strSQL, CSUD)
            ' If(r_photo, "") sends an empty string in place of Nothing.
            da.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            tmptable = New DataSet
            Call da.Fill(tmptable)
            Dim col_count As Integer = tmptable.Tables(0).Rows.Count - 1
            ' Exactly one stored row (col_count = 0) supplies the image; no rows or several fall
            ' back to wph.jpg in the pp1 folder.
            If col_count = 0 Then
                Dim mybytes As Byte() = DirectCast(tmptable.Tables(0).Rows(col_count)("photo"), Byte())
                Dim mystream As New IO.MemoryStream(mybytes)
                img = Image.FromStream(mystream)
            Else
                img = Image.FromFile(pp1 & "wph.jpg")
            End If
            Dim stream As New IO.MemoryStream()
            ' Saving in img.RawFormat keeps the image's own encoding, and the bytes are copied out
            ' before img is disposed.
            img.Save(stream, img.RawFormat)
            Dim Bytes() As Byte = stream.ToArray()
            stream.Close()
            img.Dispose()
            Dim conn As New SqlConnection(CSUD)
            Dim cmd As New SqlCommand

            Dim sql As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim comm As New SqlCommand(sql, conn)
            comm.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = Bytes
            ' The Finally closes the connection whether the insert succeeds or throws, and the
            ' outer Catch then shows any message.
            Try
                conn.Open()
                comm.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1069")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form189.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        ' The connection opens before the Try, so a failure to open is not caught here and passes
        ' to the caller; in r_print_photo its Catch reports it.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()

        ' SQL parameters cannot name a table, so the name is joined into the text, and with no
        ' WHERE clause every row of that table is deleted.
        Dim strQuery As String = "delete from " & table_name
        Dim ocmmd As New SqlCommand(strQuery, oCmd.Connection())
        Try
            ocmmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
