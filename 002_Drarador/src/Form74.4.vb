' Drives two lookup text boxes whose drop-down lists suggest treetable names (acom), a pick list
' for DataGridView3, and a price lookup for DataGridView1. Typing runs an exact-match query first
' and, unless exactly one row matches, a substring query that fills ListBox11 or ListBox2; Enter
' or double-click on a list writes the choice back into its text box, and the labels list every
' eligible row. ListBox6 writes its choice into column 3 of DataGridView3's current row and moves
' on to column 4. When DataGridView1's current cell is in column 3, that row's code and unit feed
' def_pri, which reads the latest dated price from a per-item table and scales it by unit. The
' handlers share the form-level fields dd, strSQL1, data_adapter1, data_set1, kk1 and data_row1,
' so a handler that sets a text box's Text re-enters TextChanged, which overwrites them mid-run.
Imports System.Data.SqlClient

Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            dd = TextBox1.Text.Trim
            ListBox11.Items.Clear()
            If dd <> "" Then
                ' AND binds tighter than OR, so this means (exact acom, aend '3', cchek 0) or
                ' (exact acom, aend '3', cchek 1).
                strSQL1 = "select * from treetable where acom = @dd AND aend = '3' AND cchek = 0 OR acom = @dd AND aend = '3' AND cchek = 1 order by aname asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ' kk1 is the row count minus one, so 0 means exactly one exact match: the text is
                ' already a complete name, the list stays empty and its visibility is left as it
                ' was. Zero or several exact matches fall through to the substring search.
                If kk1 = 0 Then
                    Exit Sub
                End If
                ' Substring search limited to cchek = 0, sorted by aname; any % or _ the user
                ' types acts as a LIKE wildcard.
                strSQL1 = "select * from treetable where acom like '%' + @dd + '%' AND aend = '3' AND cchek = 0 order by aname asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ' No hit keeps the caret at the end of the text so typing continues, and hides the
                ' list.
                If kk1 < 0 Then
                    TextBox1.Focus()
                    TextBox1.SelectionStart = TextBox1.Text.Length
                    TextBox1.SelectionLength = 0
                    ListBox11.Visible = False
                ElseIf kk1 = 0 Then
                    ' A single substring hit is only offered in the list, not written into the
                    ' box, unlike TextBox2_Leave.
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ListBox11.Items.Add(data_row1("acom"))
                    ListBox11.Visible = True
                    ListBox11.BringToFront()
                ElseIf kk1 > 0 Then
                    For i = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(i)
                        ListBox11.Items.Add(data_row1("acom"))
                    Next i
                    ListBox11.Visible = True
                    ListBox11.BringToFront()
                End If
            Else
                ' Empty or all-space text hides the list without querying.
                ListBox11.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2009")
        End Try
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter runs the same lookup as leaving the box; Escape hides the list and clears the
        ' text, which also fires TextChanged with an empty value.
        If (Asc(e.KeyChar) = 13) Then TextBox2_Leave(sender, e)
        If (Asc(e.KeyChar) = 27) Then
            If ListBox2.Visible = True Then ListBox2.Visible = False Else If ListBox2.Visible = True Then ListBox2.Visible = False
            TextBox2.Text = ""
        End If
    End Sub


    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox2.Leave
        Try
            dd = TextBox2.Text.Trim
            ListBox2.Items.Clear()
            ' With empty text the lookup still runs when the list is showing, and '%' + '' + '%'
            ' then matches every cchek = 0 row.
            If dd = "" And ListBox2.Visible = False Then Exit Sub
            strSQL1 = "select * from treetable where acom like '%' + @dd + '%' AND aend = '3' AND cchek = 0 order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' No match returns focus to the box with the text selected for retyping.
            If kk1 < 0 Then
                ListBox2.Visible = False
                TextBox2.Select()
                TextBox2.Focus()
                TextBox2.SelectAll()
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Exactly one hit completes the text. Assigning Text raises TextChanged, which
                ' reuses the shared fields and may show ListBox2 again, so the list is hidden only
                ' afterwards.
                TextBox2.Text = data_row1("acom")
                ListBox2.Visible = False
            ElseIf kk1 > 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row1("acom"))
                Next i
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ' Several hits move focus into the list, whose Enter handler preselects the first
                ' item.
                ListBox2.Select()
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2008")
        End Try
    End Sub

    ''' <summary>
    ''' Same two-step search as TextBox1_TextChanged, driving ListBox2 instead of ListBox11.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox2.TextChanged
        Try
            dd = TextBox2.Text.Trim
            ListBox2.Items.Clear()
            If dd <> "" Then
                strSQL1 = "select * from treetable where acom = @dd AND aend = '3' AND cchek = 0 OR acom = @dd AND aend = '3' AND cchek = 1 order by aname asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 = 0 Then
                    Exit Sub
                End If
                strSQL1 = "select * from treetable where acom like '%' + @dd + '%' AND aend = '3' AND cchek = 0 order by aname asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 < 0 Then
                    TextBox2.Focus()
                    TextBox2.SelectionStart = TextBox2.Text.Length
                    TextBox2.SelectionLength = 0
                    ListBox2.Visible = False
                ElseIf kk1 = 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ListBox2.Items.Add(data_row1("acom"))
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                ElseIf kk1 > 0 Then
                    For i = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row1("acom"))
                    Next i
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            Else
                ListBox2.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2007")
        End Try
    End Sub

    Private Sub ListBox11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox11.KeyPress
        ' Enter commits the selected item through the double-click handler; Escape closes the list
        ' and returns to TextBox1 with its text selected.
        If (Asc(e.KeyChar) = 13) Then ListBox11_DoubleClick(sender, e)
        If (Asc(e.KeyChar) = 27) Then
            ListBox11.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    Private Sub ListBox11_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox11.DoubleClick
        ' Setting Text re-runs TextBox1_TextChanged, which can refill and show ListBox11 for a
        ' substring hit; hiding it on the next line overrides that.
        TextBox1.Text = ListBox11.SelectedItem
        ListBox11.Visible = False
    End Sub

    Private Sub ListBox11_Enter(sender As Object, e As EventArgs) Handles ListBox11.Enter
        ' Preselecting the first item on entry gives Enter a selection to commit whenever the list
        ' is not empty.
        If (ListBox11.Items.Count >= 1) Then
            ListBox11.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If (Asc(e.KeyChar) = 13) Then ListBox2_DoubleClick(sender, e)
        If (Asc(e.KeyChar) = 27) Then
            ListBox2.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()
        End If
    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox2.DoubleClick
        ' Same ordering as ListBox11_DoubleClick: the Text assignment fires TextBox2_TextChanged
        ' before the list is hidden.
        TextBox2.Text = ListBox2.SelectedItem
        ListBox2.Visible = False
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If (ListBox2.Items.Count >= 1) Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox6.KeyPress
        If (Asc(e.KeyChar) = 13) Then ListBox6_DoubleClick(sender, e)
        ' Keys.Escape is 27, the same key the other Escape tests check, and here it hands off to
        ' Button9_Click.
        If (Asc(e.KeyChar) = Keys.Escape) Then
            Call Button9_Click(sender, e)
        End If
    End Sub

    Private Sub ListBox6_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox6.DoubleClick
        ' The row is remembered first because the chosen item goes into its column 3 and the
        ' cursor then moves to column 4 of that same row.
        uu3 = DataGridView3.CurrentRow.Index.ToString()

        DataGridView3.Item(3, uu3).Value = ListBox6.SelectedItem
        TextBox7.Text = ""
        ListBox6.Items.Clear()
        GroupBox2.Visible = False
        DataGridView3.Enabled = True
        DataGridView3.Select()
        DataGridView3.Focus()
        DataGridView3.CurrentCell = DataGridView3.Rows(uu3).Cells(4)
    End Sub

    Private Sub ListBox6_Enter(sender As Object, e As EventArgs) Handles ListBox6.Enter
        ' A list with one item is committed as soon as it gets focus, exactly as a double-click
        ' would, so the user never has to pick it.
        uu3 = DataGridView3.CurrentRow.Index.ToString()
        If ListBox6.Items.Count >= 1 Then
            ListBox6.SetSelected(0, True)
            If ListBox6.Items.Count = 1 Then
                ListBox6.SetSelected(0, True)
                DataGridView3.Item(3, uu3).Value = ListBox6.SelectedItem
                TextBox7.Text = ""
                ListBox6.Items.Clear()
                GroupBox2.Visible = False
                DataGridView3.Enabled = True
                DataGridView3.Focus()
                DataGridView3.Focus()
                DataGridView3.CurrentCell = DataGridView3.Rows(uu3).Cells(4)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists every aend '3' row with cchek 0 or 1 regardless of what is typed. With no rows kk1 is
    ''' -1, the loop body never runs and an empty list is still shown.
    ''' </summary>
    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        Try
            ListBox11.Items.Clear()
            strSQL1 = "select * from treetable where aend = '3' AND cchek = 0 OR aend = '3' AND cchek = 1 order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ListBox11.Items.Add(data_row1("acom"))
            Next i
            ListBox11.Visible = True
            ListBox11.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2011")
        End Try
    End Sub

    ''' <summary>
    ''' Same full listing as Label9_Click, into ListBox2.
    ''' </summary>
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        Try
            ListBox2.Items.Clear()
            strSQL1 = "select * from treetable where aend = '3' AND cchek = 0 OR aend = '3' AND cchek = 1 order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ListBox2.Items.Add(data_row1("acom"))
            Next i
            ListBox2.Visible = True
            ListBox2.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2012")
        End Try
    End Sub

    ''' <summary>
    ''' Sets cr11 to the index of the last filled row in the unbroken run from the top of
    ''' DataGridView1, a row counting as filled when column 0 or 1 is non-empty. Example: rows 0 to
    ''' 2 filled and row 3 empty gives cr11 = 2; an empty first row leaves -1.
    ''' </summary>
    Public Sub lap_datagridveiw1()

        Try
            Dim ii As String
            Dim ii1 As String
            cr11 = -1

            ' The loop ends at the first row with both cells empty, or when an exception such as
            ' indexing past the last row is swallowed, leaving cr11 as counted so far.
            For t = 0 To 10000000
                ii = DataGridView1.Rows(t).Cells(0).Value
                ii1 = DataGridView1.Rows(t).Cells(1).Value
                If (ii <> "" Or ii1 <> "") Then
                    cr11 = cr11 + 1
                Else : Exit For
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Returns a price for the item whose code is in the form field i_kode, which the caller must
    ''' set first, converted to unit i_unite as of i_date. It proceeds only when exactly one
    ''' treetable1 row matches the code on mnumber, trem10 or trem11; otherwise def_pri is never
    ''' assigned and the function returns Nothing.
    ''' </summary>
    Public Function def_pri(i_unite As String, i_date As String)
        Try
            Dim min4 As Decimal
            Dim mun11 As String
            Dim mun22 As String
            Dim mun33 As String
            Dim sub11 As Decimal
            Dim sub22 As Decimal
            strSQL11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode"

            data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", i_kode)

            data_set11 = New DataSet()

            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 = 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                mun11 = data_row11("unite1")
                mun22 = data_row11("unite2")
                mun33 = data_row11("unite3")
                sub11 = data_row11("sub1")
                sub22 = data_row11("sub2")


                ' The item's mcom, passed through Modify_table three times, becomes the name of
                ' the table holding its dated prices; it is concatenated into the SQL because a
                ' table name cannot be a parameter.
                name2 = data_row11("mcom")
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                ' Takes the newest row dated on or before i_date, with orderz breaking ties on the
                ' same date; with no such row the base price is 0.
                strSQL3 = "select top 1 * from " & name2 & " where bdate <= @date order by bdate DESC,orderz DESC"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@date", i_date)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    min4 = data_row3("mmed")
                Else : min4 = 0
                End If
                ' Scales the base price mmed by unit: unite1 keeps it, unite2 multiplies by sub1,
                ' unite3 by sub2, and an unmatched unit leaves it unscaled. Example: mmed 5, sub1
                ' 12 and i_unite equal to unite2 give 60.
                If mun11 = i_unite Then
                    min4 = min4 * 1
                ElseIf mun22 = i_unite Then
                    min4 = min4 * sub11
                ElseIf mun33 = i_unite Then
                    min4 = min4 * sub22
                End If
                ' The value is written out as text with countn and converted back into a Decimal,
                ' so that format decides the value returned.
                min4 = min4.ToString(countn)
                def_pri = min4
            End If
        Catch ex As Exception
            ' After an error the message is shown and the function returns Nothing, since def_pri
            ' is only assigned at the end.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A4408")
        End Try
    End Function

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' This is an equality test, not a flag test: only a context that is exactly Formatting
        ' combined with PreferredSize has its exception suppressed.
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False
        End If
    End Sub

    Private Sub DataGridView4_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView4.DataError
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False

        End If
    End Sub

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Try


            If DataGridView1.Rows.Count < -1 Then
                Exit Sub
            End If
            Try
                ' With no current cell these reads throw and the handler quits quietly.
                x = DataGridView1.CurrentCell.ColumnIndex
                y = DataGridView1.CurrentRow.Index.ToString()
            Catch ex As Exception
                Exit Sub
            End Try

            Dim i_unite As String
            Dim i_date As String

            Try
                ' A missing code or unit value makes ToString throw and the handler exits without
                ' changing the row. i_kode must be set here, before def_pri reads it.
                i_kode = DataGridView1.Rows(y).Cells("Column6").Value.ToString
                i_name = DataGridView1.Rows(y).Cells("Column1").Value
                i_unite = DataGridView1.Rows(y).Cells("Column3").Value.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            ' x comes from the current cell, not e.ColumnIndex, so the test follows where the
            ' cursor is rather than which cell changed.
            If x = 3 Then
                ' The picker date goes into the @date parameter as yyyy/MM/dd text.
                i_date = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                DataGridView1.Rows(y).Cells("Column4").Value = def_pri(i_unite, i_date)
                refdata()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A4408")
        End Try
    End Sub

End Class
