' Lets the user find materials in treetable1 and copy them into the drarador002 table. insert_mat
' looks up one material by number or name, reads the latest mmed value from that material's own
' table, and writes one to three rows through insert_record11, depending on which RadioButton is
' checked. TextBox2, ListBox2, Label24 and Label2 fill pick lists from treetable1 filtered by
' mchek; confirming a ListBox2 entry writes it back into TextBox2 and calls
' ToolStripButton1_Click. The adapters, data sets, kk counters, d and the mmir values are shared
' fields, so each handler overwrites what the previous one left in them. Form79_Load sets the
' defaults for the tax notice, the radio buttons and the CheckedListBox1 flags.
Imports System.Data.SqlClient
Partial Public Class Form79
    Inherits System.Windows.Forms.Form

#Region "redim-labels"
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        'To autonumber the datagridview rows when adding, deleting or editing rows.
        'Place this code in any event in which you want to trigger the update of your row numbers.

        Try

            ' The header width is set to a fixed 75 on every call, before any numbering happens.
            dgv.RowHeadersWidth = 75

            Dim r As Integer = 1

            For Each row As DataGridViewRow In dgv.Rows
                ' The new-row placeholder gets no number, so the count matches the real rows. For
                ' example, three data rows plus the new row are labelled "1", "2", "3" and the
                ' last one stays blank.
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = r.ToString
                    r += 1
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
#End Region

#Region "insert material into treetable"
    ''' <summary>
    ''' The t1 value is matched against both mnumber and mname. A Nothing value is sent as an empty
    ''' string, so it only matches rows whose number or name is empty.
    ''' </summary>
    Sub insert_mat(ByVal t1 As String)
        Try

            strSQL1 = "select * from treetable1 where mnumber = @t1 or mname = @t1"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' kk1 = 0 means exactly one material matched. With no match, or with several (for
            ' example two materials that share a name, giving kk1 = 1), nothing is inserted and no
            ' message is shown.
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                mat = data_row1.Item("mcom")
                ' The mcom value is passed through Modify_table three times in a row, and the
                ' final result is used directly as a table name in the next query.
                mat = Modify_table(mat)
                mat = Modify_table(mat)
                mat = Modify_table(mat)

                ' Ordering by bdate and then orderz puts the most recent entry last, which is the
                ' row read below.
                strSQL2 = "select * from " & mat & " order by bdate,orderz"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    mmir1 = data_row2.Item("mmed")
                    ' The value is formatted with the countn format string and parsed back, so it
                    ' keeps only the precision that format shows. For example, 7.126 with "0.00"
                    ' becomes 7.13.
                    mmir1 = CDbl(mmir1.ToString(countn))
                Else
                    ' A material with no rows in its table is inserted with 0.
                    mmir1 = 0
                End If

                ' This is the base unit. The row takes mnumber, mname, the base value mmir1,
                ' unite1, pro1 to pro6, discount and trem7, and every remaining column gets an
                ' empty string.
                If RadioButton1.Checked Then
                    insert_record11("drarador002", data_row1.Item("mnumber"), data_row1.Item("mname"), mmir1, data_row1.Item("unite1"), data_row1.Item("pro1"), data_row1.Item("pro2"), data_row1.Item("pro3"), data_row1.Item("pro4"), data_row1.Item("pro5"), data_row1.Item("pro6"), data_row1.Item("discount"), data_row1.Item("trem7"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ElseIf RadioButton2.Checked Then
                    ' The second unit's value is the base value times sub1. For example, mmir1 = 2
                    ' with sub1 = 12 gives 24, which is then formatted with the count format.
                    mmir2 = (mmir1 * data_row1.Item("sub1"))
                    If mmir2 <> 0 Then
                        mmir2 = Format(mmir2, count)
                    ElseIf mmir2 = 0 Then
                        mmir2 = 0
                    End If
                    ' An empty trem10 means the material has no second unit, so no row is written.
                    ' When there is one, trem10 is used as the item number in place of mnumber.
                    If data_row1.Item("trem10") <> "" Then
                        insert_record11("drarador002", data_row1.Item("trem10"), data_row1.Item("mname"), mmir2, data_row1.Item("unite2"), data_row1.Item("trem12"), data_row1.Item("trem13"), data_row1.Item("trem14"), data_row1.Item("trem15"), data_row1.Item("trem16"), data_row1.Item("trem17"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                ElseIf RadioButton3.Checked Then
                    ' The third unit works the same way, using sub2, trem11, unite3 and trem18 to
                    ' trem23. Its row also leaves the discount and trem7 positions blank.
                    mmir3 = (mmir1 * data_row1.Item("sub2"))
                    If mmir3 <> 0 Then
                        mmir3 = Format(mmir3, count)
                    ElseIf mmir3 = 0 Then
                        mmir3 = 0
                    End If
                    If data_row1.Item("trem11") <> "" Then
                        insert_record11("drarador002", data_row1.Item("trem11"), data_row1.Item("mname"), mmir3, data_row1.Item("unite3"), data_row1.Item("trem18"), data_row1.Item("trem19"), data_row1.Item("trem20"), data_row1.Item("trem21"), data_row1.Item("trem22"), data_row1.Item("trem23"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                ElseIf RadioButton4.Checked Then
                    ' Both scaled values are computed first. Then the base row is inserted,
                    ' followed by the second-unit and third-unit rows only where trem10 or trem11
                    ' is not empty, so up to three rows are written in that order.
                    mmir2 = (mmir1 * data_row1.Item("sub1"))
                    If mmir2 <> 0 Then
                        mmir2 = Format(mmir2, count)
                    ElseIf mmir2 = 0 Then
                        mmir2 = 0
                    End If

                    mmir3 = (mmir1 * data_row1.Item("sub2"))
                    If mmir3 <> 0 Then
                        mmir3 = Format(mmir3, count)
                    ElseIf mmir3 = 0 Then
                        mmir3 = 0
                    End If
                    insert_record11("drarador002", data_row1.Item("mnumber"), data_row1.Item("mname"), mmir1, data_row1.Item("unite1"), data_row1.Item("pro1"), data_row1.Item("pro2"), data_row1.Item("pro3"), data_row1.Item("pro4"), data_row1.Item("pro5"), data_row1.Item("pro6"), data_row1.Item("discount"), data_row1.Item("trem7"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    If data_row1.Item("trem10") <> "" Then
                        insert_record11("drarador002", data_row1.Item("trem10"), data_row1.Item("mname"), mmir2, data_row1.Item("unite2"), data_row1.Item("trem12"), data_row1.Item("trem13"), data_row1.Item("trem14"), data_row1.Item("trem15"), data_row1.Item("trem16"), data_row1.Item("trem17"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                    If data_row1.Item("trem11") <> "" Then
                        insert_record11("drarador002", data_row1.Item("trem11"), data_row1.Item("mname"), mmir3, data_row1.Item("unite3"), data_row1.Item("trem18"), data_row1.Item("trem19"), data_row1.Item("trem20"), data_row1.Item("trem21"), data_row1.Item("trem22"), data_row1.Item("trem23"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2172")
        End Try
    End Sub
#End Region

#Region "functions"
    ''' <summary>
    ''' Builds a positional INSERT with no column list, so the target table must have exactly 50
    ''' columns in this order. Nothing values are sent as empty strings. Errors are shown in a
    ''' message box and are not rethrown, so callers cannot tell that the insert failed.
    ''' </summary>
    Sub insert_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The SQL runs on cmd; oCmd is only used to hold the connection that cmd shares.
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            ' The placeholders are generated from values.Length, so the text always matches the
            ' parameters added below. For example: insert into drarador002 values (
            ' @t1,@t2,...,@t50).
            cmd.CommandText = "insert into " & table_name & " values ( " & String.Join(",", Enumerable.Range(1, values.Length).Select(Function(n) "@t" & n)) & ")"
            For n As Integer = 1 To values.Length
                cmd.Parameters.AddWithValue("@t" & n, If(values(n - 1), ""))
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2174")
        Finally
            ' Close runs whether or not the insert succeeded, and calling it on a connection that
            ' never opened does not throw.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as insert_record11 but with 11 values, so the target table must have
    ''' exactly 11 columns. Both methods report errors under the same message code.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11}
            cmd.CommandText = "insert into " & table_name & " values ( " & String.Join(",", Enumerable.Range(1, values.Length).Select(Function(n) "@t" & n)) & ")"
            For n As Integer = 1 To values.Length
                cmd.Parameters.AddWithValue("@t" & n, If(values(n - 1), ""))
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2174")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row from the named table. Because the connection is opened before the Try, an
    ''' open failure reaches the caller instead of the message box.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()

        Dim z1z As String
        z1z = "delete" & " " & "from " & table_name
        Dim delet_com As New SqlCommand(z1z, oCmd.Connection)
        Try
            delet_com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2173")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
#End Region

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills ListView1 with every material whose mchek is 1, 4 or 5, sorted by name. The query
    ''' applies no text filter. When close_lan is "1" or "3", the row shows mname and unite1; when
    ''' it is "2", it shows trem1 and trem25; any other value shows only the number column.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label2.Click
        Try
            d = TextBox1.Text.Trim
            ListView1.Items.Clear()
            strSQL2 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mname" & " " & "asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                nameh = data_row2.Item("mname")
                item = ListView1.Items.Add(data_row2("mnumber"))
                If close_lan = "1" Or close_lan = "3" Then
                    item.SubItems.Add(nameh)
                    item.SubItems.Add(data_row2("unite1"))
                ElseIf close_lan = "2" Then
                    item.SubItems.Add(data_row2("trem1"))
                    item.SubItems.Add(data_row2("trem25"))
                End If
            Next
            ListView1.Visible = True
            ListView1.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2163")
        End Try
    End Sub

    ''' <summary>
    ''' AND binds tighter than OR, so the condition reads as (mcom contains d and mchek = 2) or
    ''' (mcom contains d and mchek = 3). With no match, the text is selected again for editing. With
    ''' exactly one match, its full mcom replaces the typed text. With several, ListBox2 is shown
    ''' and takes focus.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox2.Leave
        Try

            If TextBox2.Text.Trim = "" Then
                Exit Sub
            End If
            ListBox2.Items.Clear()
            d = TextBox2.Text.Trim
            If d = "" Then
                Exit Sub
            End If
            strSQL2 = "select * from treetable1 where mcom like '%' + @d + '%' and mchek = 2 or mcom like '%' + @d + '%' and mchek = 3 order by mname" & " " & "asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                If TextBox2.Text.Trim = "" Then
                    ListBox2.Visible = False
                Else
                    TextBox2.Focus()
                    TextBox2.SelectAll()
                End If
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = data_row2.Item("mcom")
                ListBox2.Visible = False
                TextBox2.Focus()
            ElseIf kk2 > 0 Then
                ListBox2.Visible = True
                ListBox2.BringToFront()
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2.Item("mcom"))
                Next
                ListBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2166")
        End Try
    End Sub

    ''' <summary>
    ''' Any non-empty input clears the other search boxes and hides their lists, so only one search
    ''' is active at a time. The query runs on every keystroke. With empty text the pattern becomes
    ''' '%%', which matches every non-null mcom with mchek 2 or 3.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox2.TextChanged
        Try

            If TextBox2.Text.Trim <> "" Then
                TextBox1.Text = ""
                ListView2.Visible = False
                TextBox3.Text = ""
                ListView1.Visible = False
            End If

            d = TextBox2.Text.Trim
            ListBox2.Items.Clear()
            strSQL1 = "select * from treetable1 where mcom like '%' + @d + '%' and mchek = 2 or mcom like '%' + @d + '%' and mchek = 3 order by mname" & " " & "asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@d", d)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ListBox2.Visible = False
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ListBox2.Items.Add(data_row1.Item("mcom"))
                ListBox2.Visible = True
                ListBox2.BringToFront()
            ElseIf kk1 > 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row1.Item("mcom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2165")
        End Try
    End Sub

    ''' <summary>
    ''' Lists every material with mchek 2 or 3 sorted by mfraction, ignoring the typed text. When
    ''' nothing is found, the list's visibility is left as it was.
    ''' </summary>
    Private Sub Label24_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label24.Click
        Try
            ListBox2.Items.Clear()
            d = TextBox2.Text.Trim
            strSQL2 = "select * from treetable1 where mchek = 2 or mchek = 3 order by mfraction" & " " & "asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2.Item("mcom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2167")
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox2.DoubleClick
        ' Setting TextBox2.Text fires TextChanged, which clears and refills ListBox2 and shows it
        ' again. The SelectedItem is read before that happens, and the list is hidden only
        ' afterwards.
        TextBox2.Text = ListBox2.SelectedItem
        ListBox2.Visible = False
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox2.Enter
        ' The first entry is preselected on entry. When it is the only entry, it is accepted
        ' immediately and the list is hidden, without calling ToolStripButton1_Click.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                TextBox2.Text = ListBox2.SelectedItem
                ListBox2.Visible = False
            End If
        End If
    End Sub

    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter (13) confirms the selection just as a double-click does, and Escape (27) only
        ' hides the list.
        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        ElseIf e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
        End If
    End Sub

    Private Sub Form79_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try


            ' Label8 appears only when bas653 is "1". bas191 = "1" chooses the notice saying
            ' prices include value-added tax; any other value chooses the notice saying they do
            ' not.
            If bas653 = "1" Then
                Label8.Visible = True
                Label8.BringToFront()
                If bas191 = "1" Then
                    Label8.Text = "الاسعار تشمل ضريبة القيمة المضافة"
                Else
                    Label8.Text = "الاسعار لا تشمل ضريبة القيمة المضافة"
                End If
            Else
                Label8.Visible = False
            End If

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' The base-unit mode is the default for insert_mat.
            RadioButton1.Checked = True

            ' Items 0 to 4 are unchecked and item 5 is checked. With fewer than six items, the
            ' reads below go out of range and the Catch shows the message.
            For n As Integer = 0 To CheckedListBox1.Items.Count - 1
                If n = 0 Then
                    CheckedListBox1.SetItemChecked(n, False)
                End If
                If n = 1 Then
                    CheckedListBox1.SetItemChecked(n, False)
                End If
                If n = 2 Then
                    CheckedListBox1.SetItemChecked(n, False)
                End If
                If n = 3 Then
                    CheckedListBox1.SetItemChecked(n, False)
                End If
                If n = 4 Then
                    CheckedListBox1.SetItemChecked(n, False)
                End If
                If n = 5 Then
                    CheckedListBox1.SetItemChecked(n, True)
                End If
            Next

            ' Each pass reads the same six fixed indexes, so the result does not depend on n.
            ' After the defaults above, the flags end as pic_1 to pic_5 = 0 and pic_6 = 1.
            For n As Integer = 0 To CheckedListBox1.Items.Count - 1
                If CheckedListBox1.GetItemChecked(0) = True Then
                    pic_1 = 1
                Else
                    pic_1 = 0
                End If

                If CheckedListBox1.GetItemChecked(1) = True Then
                    pic_2 = 1
                Else
                    pic_2 = 0
                End If

                If CheckedListBox1.GetItemChecked(2) = True Then
                    pic_3 = 1
                Else
                    pic_3 = 0
                End If

                If CheckedListBox1.GetItemChecked(3) = True Then
                    pic_4 = 1
                Else
                    pic_4 = 0
                End If

                If CheckedListBox1.GetItemChecked(4) = True Then
                    pic_5 = 1
                Else
                    pic_5 = 0
                End If

                If CheckedListBox1.GetItemChecked(5) = True Then
                    pic_6 = 1
                Else
                    pic_6 = 0
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5153")
        End Try
    End Sub

    Private Sub CheckedListBox1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles CheckedListBox1.MouseClick
        Try

            ' This makes the list act as a single choice: the selected item is checked and all
            ' others are unchecked. If SelectedIndex is -1, no index matches it, so every item
            ' ends unchecked. The pic flags are not updated here.
            Dim SelIndex As Integer = CheckedListBox1.SelectedIndex
            For n As Integer = 0 To CheckedListBox1.Items.Count - 1
                If n <> SelIndex Then
                    CheckedListBox1.SetItemChecked(n, False)
                Else
                    CheckedListBox1.SetItemChecked(SelIndex, True)
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5154")
        End Try
    End Sub
End Class
