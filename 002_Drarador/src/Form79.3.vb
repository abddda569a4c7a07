' Drives a type-ahead lookup: each change to TextBox1 matches the trimmed text against mname or
' trem1 in treetable1 for rows with mchek 1, 4 or 5, and fills ListView1 with number, name and
' unit rows. An exact-match query runs first and can stop the search, then a substring query fills
' the list. close_lan picks which fields supply names and units. The handler works through shared
' fields (d, strSQL1, data_adapter1, data_set1, kk1, item), so each keystroke overwrites them.
Imports System.Data.SqlClient
Partial Public Class Form79
    Inherits System.Windows.Forms.Form

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            ' While doon is 1, changing TextBox1.Text leaves ListView1 untouched.
            If doon = 1 Then
                Exit Sub
            End If
            d = TextBox1.Text.Trim()
            ' Blank or whitespace-only input hides the list but keeps its old items.
            If d = "" Then
                ListView1.Visible = False
                Exit Sub
            Else
                ListView1.Items.Clear()

                ' AND binds tighter than OR, so this means (mname = @d or trem1 = @d) with mchek
                ' 1, 4 or 5.
                strSQL1 = "select * from treetable1 where mname = @d AND mchek = 1 or mname = @d AND mchek = 4 or mname = @d AND mchek = 5 or trem1 = @d AND mchek = 1 or trem1 = @d AND mchek = 4 or trem1 = @d AND mchek = 5 "
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@d", d)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                ' kk1 is the last row index, so zero rows give -1 and go on to the substring
                ' search, while exactly one exact match gives 0 and hides the list.
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 = 0 Then
                    ListView1.Items.Clear()
                    ListView1.Visible = False
                    Exit Sub
                End If

                ' Typing "ab" here matches any name containing "ab".
                strSQL1 = "select * from treetable1 where mname like '%' + @d + '%' AND mchek = 1 or mname like '%' + @d + '%' AND mchek = 4 or mname like '%' + @d + '%' AND mchek = 5 or trem1 like '%' + @d + '%' AND mchek = 1 or trem1 like '%' + @d + '%' AND mchek = 4 or trem1 like '%' + @d + '%' AND mchek = 5 order by mnumber asc"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@d", d)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    For i = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(i)
                        ' close_lan 1 or 3 shows mname and unite1, 2 shows trem1 and trem25, and
                        ' any other value adds no subitems.
                        item = ListView1.Items.Add(data_row1("mnumber"))

                        If close_lan = "1" Or close_lan = "3" Then
                            item.SubItems.Add(data_row1("mname"))
                        ElseIf close_lan = "2" Then
                            item.SubItems.Add(data_row1("trem1"))
                        End If

                        If close_lan = "1" Or close_lan = "3" Then
                            item.SubItems.Add(data_row1("unite1"))
                        ElseIf close_lan = "2" Then
                            item.SubItems.Add(data_row1("trem25"))
                        End If

                        ' An extra row, keyed by trem10 rather than mnumber, appears only when
                        ' unite2 differs from unite1 and trem10 is not empty.
                        If data_row1("unite2") <> data_row1("unite1") And data_row1("trem10") <> "" Then
                            item = ListView1.Items.Add(data_row1("trem10"))

                            If close_lan = "1" Or close_lan = "3" Then
                                item.SubItems.Add(data_row1("mname"))
                            ElseIf close_lan = "2" Then
                                item.SubItems.Add(data_row1("trem1"))
                            End If

                            If close_lan = "1" Or close_lan = "3" Then
                                item.SubItems.Add(data_row1("unite2"))
                            ElseIf close_lan = "2" Then
                                item.SubItems.Add(data_row1("trem28"))
                            End If
                        End If

                        ' Likewise for trem11 and unite3, so one record yields one to three rows.
                        If data_row1("unite3") <> data_row1("unite1") And data_row1("trem11") <> "" Then
                            item = ListView1.Items.Add(data_row1("trem11"))

                            If close_lan = "1" Or close_lan = "3" Then
                                item.SubItems.Add(data_row1("mname"))
                            ElseIf close_lan = "2" Then
                                item.SubItems.Add(data_row1("trem1"))
                            End If

                            If close_lan = "1" Or close_lan = "3" Then
                                item.SubItems.Add(data_row1("unite3"))
                            ElseIf close_lan = "2" Then
                                item.SubItems.Add(data_row1("trem29"))
                            End If
                        End If

                    Next
                End If

                If ListView1.Items.Count > 0 Then
                    ' Ascending sorting orders rows by first-column text as strings, replacing the
                    ' query's mnumber order, so "10" comes before "9".
                    ListView1.Sorting = SortOrder.Ascending
                    ListView1.Visible = True
                    ListView1.BringToFront()
                Else
                    ListView1.Items.Clear()
                    ListView1.Visible = False
                End If


                ' Stripes alternate LemonChiffon at index 0, White at 1, and so on; colouring
                ' errors are swallowed.
                Dim blue1 As Integer = 1
                Dim xb As Integer
                Try
                    For xb = 0 To ListView1.Items.Count - 1
                        If blue1 = 1 Then
                            ListView1.Items(xb).BackColor = Color.LemonChiffon()
                            blue1 = 2
                        ElseIf blue1 = 2 Then
                            ListView1.Items(xb).BackColor = Color.White
                            blue1 = 1
                        End If
                    Next
                    blue1 = 1
                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception
            ' Other failures, such as database errors, appear as a warning box and leave the list
            ' as it stood.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2162")
        End Try
    End Sub
End Class
