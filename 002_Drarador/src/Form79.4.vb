' Implements an item lookup with search-as-you-type, plus a grid refresh, for Form79. Typing three
' or more characters in TextBox3 queries treetable1 for rows with mchek 1, 4 or 5, matching the
' text against mnumber, trem10 and trem11, first exactly and then as a substring. A single
' unambiguous exact hit fills TextBox3, TextBox1 and Label14 straight away; otherwise the
' substring hits fill the ListView2 drop-down. Picking a row there copies its code, name and unit
' back, and sets the shared doon flag so the TextChanged search skips that write. The toolbar
' button reloads the grid of the selected tab, then stripes its rows and numbers them.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Reporting
Imports Microsoft.Reporting.WinForms
Imports System.Net.Mail
Imports DevComponents.DotNetBar

Imports System.Data
Imports System.Data.OleDb


Partial Public Class Form79
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs up to six queries on every text change. Each exact query sets one of the flags c, f or
    ''' h when exactly one row matches. Each substring query appends its rows to ListView2 and sets
    ''' j, k or l when it finds any. The flags then decide between filling the fields directly and
    ''' showing the list.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Dim c, f, h, j, k, l As Integer
        Dim nnnn, mname25, trem10, trem11, mname26, sfname, unite1, unite2, unite3 As String

        Try

            '************************************************************************************

            If doon = 1 Then
                ' ListView2_DoubleClick sets doon to 1 while it writes TextBox3, so that
                ' programmatic change does not start a new search.
                Exit Sub
            End If
            c = 0 : f = 0 : h = 0 : j = 0 : k = 0 : l = 0

            ' The shared field d keeps the trimmed text for the later queries. Fewer than three
            ' characters, for example "ab", only hide the list.
            d = TextBox3.Text.Trim
            If d.Length < 3 Then
                ListView2.Visible = False
                Exit Sub
            End If
            If d = "" Then
                ListView2.Visible = False
                Exit Sub
            End If
            ' Clears TextBox2 and the old suggestions before new results are gathered.
            TextBox2.Text = ""
            ListBox2.Visible = False

            ListView2.Items.Clear()
            ListBox2.Visible = False

            '*************************************************************************************

            strSQL1 = "select * from treetable1 where mnumber = @d AND mchek = 1 " & _
            "or mnumber = @d AND mchek = 4 " & _
            "or mnumber = @d AND mchek = 5 "

            ' Looks for an exact match on mnumber. AND binds tighter than OR, so the WHERE clause
            ' means mnumber = @d with mchek in 1, 4 or 5. The single @d parameter serves all three
            ' occurrences.
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index: -1 means no rows and 0 means exactly one row.
            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' Only a unique match counts. Two matching rows give kk1 = 1, so c stays 0 and the row
            ' is offered through the list instead.
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                nnnn = data_row1("mnumber")

                ' When close_lan is "1" or "3", the mname and unite1 columns are read. When it is
                ' "2", trem1 and trem25 are read instead. Any other value leaves these variables
                ' Nothing.
                If close_lan = "1" Or close_lan = "3" Then
                    mname25 = data_row1("mname")
                ElseIf close_lan = "2" Then
                    mname25 = data_row1("trem1")
                End If

                If close_lan = "1" Or close_lan = "3" Then
                    unite1 = data_row1("unite1")
                ElseIf close_lan = "2" Then
                    unite1 = data_row1("trem25")
                End If

                c = 1
            Else
                c = 0
            End If
            '*************************************************************************************

            strSQL1 = "select * from treetable1 where trem10 = @d AND mchek = 1 " & _
            "or trem10 = @d AND mchek = 4 " & _
            "or trem10 = @d AND mchek = 5 "

            ' Repeats the exact search against trem10. The unit comes from unite2, or from trem28
            ' when close_lan is "2", and a hit sets f.
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                trem10 = data_row1("trem10")
                If close_lan = "1" Or close_lan = "3" Then
                    mname26 = data_row1("mname")
                ElseIf close_lan = "2" Then
                    mname26 = data_row1("trem1")
                End If
                If close_lan = "1" Or close_lan = "3" Then
                    unite2 = data_row1("unite2")
                ElseIf close_lan = "2" Then
                    unite2 = data_row1("trem28")
                End If
                f = 1
            Else
                f = 0
            End If
            '*************************************************************************************
            strSQL1 = "select * from treetable1 where trem11 = @d AND mchek = 1 " & _
            "or trem11 = @d AND mchek = 4 " & _
            "or trem11 = @d AND mchek = 5 "

            ' Repeats the exact search against trem11. The unit comes from unite3, or from trem29
            ' when close_lan is "2", and a hit sets h.
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                trem11 = data_row1("trem11")
                If close_lan = "1" Or close_lan = "3" Then
                    sfname = data_row1("mname")
                ElseIf close_lan = "2" Then
                    sfname = data_row1("trem1")
                End If
                If close_lan = "1" Or close_lan = "3" Then
                    unite3 = data_row1("unite3")
                ElseIf close_lan = "2" Then
                    unite3 = data_row1("trem29")
                End If
                h = 1
            Else
                h = 0
            End If
            '*************************************************************************************


            strSQL1 = "select * from treetable1 where mnumber like '%' + @d + '%' AND mchek = 1 " & _
            "or mnumber like '%' + @d + '%' AND mchek = 4 " & _
            "or mnumber like '%' + @d + '%' AND mchek = 5 order by mnumber asc"

            ' Runs a substring search on mnumber, because '%' + @d + '%' matches anywhere in the
            ' value. Each hit becomes a ListView2 row holding the code, the name and the first
            ' unit, and j records that there was at least one.
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 >= 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)

                    item = ListView2.Items.Add(data_row1("mnumber")) ' barcode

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
                Next i
                j = 1
            Else
                j = 0
            End If

            '*************************************************************************************
            strSQL1 = "select * from treetable1 where trem10 like '%' + @d + '%' AND mchek = 1 " & _
            "or trem10 like '%' + @d + '%' AND mchek = 4 " & _
            "or trem10 like '%' + @d + '%' AND mchek = 5 order by mname asc"

            ' Runs the substring search on trem10. The rows show trem10 as the code with the
            ' second unit, and k records a hit.
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 >= 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)

                    item = ListView2.Items.Add(data_row1("trem10")) ' barcode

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
                Next i
                k = 1
            Else
                k = 0
            End If

            '*************************************************************************************************************************
            strSQL1 = "select * from treetable1 where trem11 like '%' + @d + '%' AND mchek = 1 " & _
            "or trem11 like '%' + @d + '%' AND mchek = 4 " & _
            "or trem11 like '%' + @d + '%' AND mchek = 5 order by mname asc"

            ' Runs the substring search on trem11. The rows show trem11 as the code with the third
            ' unit, and l records a hit.
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 >= 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)

                    item = ListView2.Items.Add(data_row1("trem11")) ' barcode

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
                Next i
                l = 1
            Else
                l = 0
            End If

            '**************************************************************************************************************************

            If c = 1 And k = 0 And l = 0 Then
                ' Takes the exact mnumber hit only when no trem10 or trem11 substring hits exist.
                ' Any exact mnumber match is also an mnumber substring match, so j is 1 here and
                ' cannot be tested. For example, typing "12345" that equals one mnumber and also
                ' appears inside some trem10 gives k = 1, so the list is shown instead.
                TextBox3.Text = nnnn
                TextBox1.Text = mname25
                Label14.Text = unite1
                ListView2.Items.Clear()
                ListView2.Visible = False
                Exit Sub
            End If

            ' Takes the exact trem10 hit only when neither the mnumber nor the trem11 substring
            ' searches found anything. k is left out because it is 1 whenever f is.
            If f = 1 And j = 0 And l = 0 Then
                TextBox3.Text = trem10
                TextBox1.Text = mname26
                Label14.Text = unite2
                ListView2.Items.Clear()
                ListView2.Visible = False
                Exit Sub
            End If

            ' Takes the exact trem11 hit only when no mnumber or trem10 substring hits exist.
            If h = 1 And j = 0 And k = 0 Then
                TextBox3.Text = trem11
                TextBox1.Text = sfname
                Label14.Text = unite3
                ListView2.Items.Clear()
                ListView2.Visible = False
                Exit Sub
            End If

            ' Ascending sorting re-sorts the list by its first column, so the ORDER BY clauses of
            ' the queries do not decide the final order.
            If ListView2.Items.Count > 0 Then
                ListView2.Sorting = SortOrder.Ascending
                ListView2.Visible = True
                ListView2.BringToFront()
            Else
                ListView2.Items.Clear()
                ListView2.Visible = False
            End If

            '*************** coloring ****************************
            Dim i55 As Integer = 1
            ' Alternates LemonChiffon and White backgrounds, starting with LemonChiffon on the
            ' first row. A failure while colouring is ignored.
            Try
                For io As Integer = 0 To ListView2.Items.Count - 1
                    If i55 = 1 Then
                        ListView2.Items(io).BackColor = Color.LemonChiffon
                        i55 = 2
                    ElseIf i55 = 2 Then
                        ListView2.Items(io).BackColor = Color.White
                        i55 = 1
                    End If
                Next
                i55 = 1
            Catch ex As Exception
            End Try

            '*****************************************************************************************************************************

        Catch ex As Exception
            ' Any database or conversion error is shown with its code, and the search ends,
            ' leaving the list as it was at that point.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4300")
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Copies the code, name and unit of the selected row into the entry controls. With several
    ''' rows selected, the last one wins. With none selected, c, f and h stay Nothing.
    ''' </summary>
    Private Sub ListView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.DoubleClick
        Dim c, f, h As String
        Try

            For Each itm As ListViewItem In ListView2.SelectedItems
                c = itm.SubItems(0).Text.Trim
                f = itm.SubItems(1).Text.Trim
                h = itm.SubItems(2).Text.Trim
            Next
            ' doon is 1 around each text assignment, so the TextBox3 TextChanged handler exits at
            ' once instead of searching for the chosen code again.
            doon = 1
            TextBox3.Text = c
            doon = 0
            doon = 1
            TextBox1.Text = f
            doon = 0
            Label14.Text = h
            ListView2.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4287")
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Selects the first row when the list gains focus, so pressing Enter can pick it at once.
    ''' </summary>
    Private Sub ListView2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.Enter
        If ListView2.Items.Count >= 1 Then
            ListView2.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Enter acts as a double-click. Escape closes the list and puts the caret back in TextBox3
    ''' with its text selected, ready for retyping.
    ''' </summary>
    Private Sub ListView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListView2_DoubleClick(sender, e)
        End If

        If e.KeyChar = ChrW(Keys.Escape) Then
            ListView2.Visible = False
            TextBox3.Focus()
            TextBox3.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Works like ListView2_DoubleClick but without the doon guard. Setting TextBox3 here therefore
    ''' raises TextChanged and runs the lookup again with the chosen code.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Dim c, f, h As String
        Try

            For Each itm As ListViewItem In ListView1.SelectedItems
                c = itm.SubItems(0).Text.Trim
                f = itm.SubItems(1).Text.Trim
                h = itm.SubItems(2).Text.Trim
            Next
            TextBox3.Text = c
            TextBox1.Text = f
            Label14.Text = h

            ListView1.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4287")
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Selects the first row on focus so Enter works immediately.
    ''' </summary>
    Private Sub ListView1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Enter
        If ListView1.Items.Count >= 1 Then
            ListView1.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Enter picks the row. Escape hides ListView1 and returns focus to TextBox1 instead of
    ''' TextBox3.
    ''' </summary>
    Private Sub ListView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListView1_DoubleClick(sender, e)
        End If

        If e.KeyChar = ChrW(Keys.Escape) Then
            ListView1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub


    ''' <summary>
    ''' Reloads only the grid on the selected tab by calling its Process Exited handler directly,
    ''' then restripes and renumbers that grid. With neither tab selected, nothing is reloaded.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Try

            ' The wait cursor covers the reload. The Finally block restores the cursor and resets
            ' ProgressBar1 even after an error.
            Me.Cursor = Cursors.WaitCursor

            If TabItem1.IsSelected = True Then
                Process1_Exited(sender, e)
                coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)

            ElseIf TabItem2.IsSelected = True Then
                Process2_Exited(sender, e)
                coloring_rows_DataGridView(DataGridView2)
                AutoNumberDataGridRows(DataGridView2)
            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2171")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub

    ''' <summary>
    ''' Paints alternating row backgrounds, starting with Lavender on row 0. For example, rows 0 to
    ''' 3 become Lavender, Ivory, Lavender, Ivory. i55 records whether the previous row was
    ''' Lavender, and an empty grid is left unchanged.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        '*************** coloring ****************************
        Dim i55 As Integer

        Try
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    i55 = 1
                ElseIf i55 = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    i55 = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    i55 = 1
                End If
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2135")
            Exit Sub

        End Try
    End Sub


End Class
