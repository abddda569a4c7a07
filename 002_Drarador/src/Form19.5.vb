' Partial form code that drives a record grid, a currency picker, a type-ahead list and a date
' range, and holds generic SQL helpers. Each SQL helper opens its own connection from CSUD and
' closes it when the statement is done. Searches over DataGridView1 first call lap_datagridveiw1
' so that cr11 bounds the loop. They then share mtgg, the index of the last match, which lets a
' button click resume from where the last search stopped. TextBox1, ListBox2 and the mklfa table
' work together as an autocomplete: typing filters the list, and leaving the box settles on one
' value.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Partial Public Class Form19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Search text for DataGridView1; it is read by both the live search on TextChanged and the
    ''' find-next button.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Holds the currency query text used by ComboBox5_SelectedIndexChanged.
    ''' </summary>
    Dim strSQL3 As String
    ''' <summary>
    ''' Cell text of columns 1, 2 and 3 of the row being tested during a grid search.
    ''' </summary>
    Dim i_n1 As String
    Dim i_n2 As String
    Dim i_n3 As String
    ''' <summary>
    ''' Index of the last matched row, stored as a string; "-1" means the next find-next starts from
    ''' row 0.
    ''' </summary>
    Dim mtgg As String = "-1"
    ''' <summary>
    ''' Row 0 is Lavender and later rows flip colour, so even indexes are Lavender and odd ones
    ''' Ivory; rows 0, 1 and 2 get Lavender, Ivory and Lavender.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim cc As Integer
            For k = 0 To dgv.Rows.Count - 1
                If (k = 0) Then
                    dgv.Rows(k).DefaultCellStyle.BackColor = Color.Lavender
                    cc = 1
                Else
                    If cc = 1 Then
                        dgv.Rows(k).DefaultCellStyle.BackColor = Color.Ivory
                        cc = 0
                    Else
                        dgv.Rows(k).DefaultCellStyle.BackColor = Color.Lavender
                        cc = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try

    End Sub
    ''' <summary>
    ''' Row headers get 1, 2, 3 and so on in display order; the trailing new-row placeholder gets no
    ''' number, so the last label equals the count of real rows.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' The header width is set on the grid that is passed in.
            dgv.RowHeadersWidth = 60
            Dim RowNumber As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If row.IsNewRow Then Continue For
                row.HeaderCell.Value = RowNumber.ToString
                RowNumber = RowNumber + 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try


    End Sub
    ''' <summary>
    ''' Sets cr11 to the index of the last row before the first row whose column 0 is empty. Three
    ''' filled rows followed by an empty new row give 2. With no empty row, Rows(i) past the end
    ''' throws and the empty Catch keeps the count reached; three filled rows and nothing else also
    ''' give 2. An empty first row gives -1, so callers' For loops do not run.
    ''' </summary>
    Public Sub lap_datagridveiw1()
        Try
            cr11 = -1
            For i = 0 To 1000
                If (CStr(DataGridView1.Rows(i).Cells(0).Value) = "") Then Exit For

                cr11 = cr11 + 1
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same scan as lap_datagridveiw1, but over DataGridView2 and into cr12.
    ''' </summary>
    Public Sub lap_datagridveiw2()
        Try
            cr12 = -1
            For i = 0 To 1000
                If (CStr(DataGridView2.Rows(i).Cells(0).Value) = "") Then Exit For

                cr12 = cr12 + 1
            Next
        Catch ex As Exception
        End Try
    End Sub
    Public Sub insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        ' oCmd serves only to carry the connection; the insert itself runs through cmd4 on that
        ' same connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd4 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()

            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim names As New List(Of String)
            For p = 0 To vals.Length - 1
                names.Add("@t" & (p + 1))
                ' A Nothing argument is sent as an empty string rather than as a database null.
                cmd4.Parameters.AddWithValue("@t" & (p + 1), If(vals(p), ""))
            Next
            ' With 50 values the text becomes "insert into X values ( @t1,@t2,...,@t50)".
            cmd4.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            cmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2814")
        Finally
            ' Runs on success and on error, so the connection opened above is closed either way.
            oCmd.Connection.Close()
        End Try
    End Sub


    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows Column8, Column15 and Column3 only while CheckBox3 is ticked.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = False Then
            Column8.Visible = False
            Column15.Visible = False
            Column3.Visible = False
        Else
            Column8.Visible = True
            Column15.Visible = True
            Column3.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Fills TextBox2 with the cnumber of the chosen currency name. When several rows share the
    ''' name, the last one returned wins, and with no row the value falls back to 1.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        Try
            strSQL3 = "select * from currency where cname = @cname"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@cname", ComboBox5.Text)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                TextBox2.Text = data_row3.Item("cnumber")
            Else
                TextBox2.Text = 1
            End If
            ' For the currency equal to bas42 the value is forced to 1 and the box is locked,
            ' overriding any value from the lookup.
            If ComboBox5.Text = bas42 Then
                TextBox2.Text = 1
                TextBox2.Enabled = False
            Else
                TextBox2.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2372")
        End Try
    End Sub


    ''' <summary>
    ''' Find-next: scans rows after mtgg and selects and scrolls to the first match. It checks three
    ''' tests in order: column 1 trimmed equals the search text, column 2 equals it exactly, or
    ''' column 3 contains it.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            lap_datagridveiw1()

            For c = 0 To cr11

                ' mtgg is a string; VB converts it for this numeric comparison, so "-1" lets row 0
                ' be tested and "4" resumes at row 5.
                If (c > mtgg) Then
                    i_n1 = DataGridView1.Item(1, c).Value.ToString
                    i_n2 = DataGridView1.Item(2, c).Value.ToString
                    i_n3 = DataGridView1.Item(3, c).Value.ToString

                    If (i_n1.Trim = TextBox5.Text.Trim) Then

                        DataGridView1.Rows(c).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = c
                        mtgg = c
                        Exit For

                    ElseIf (i_n2 = TextBox5.Text.Trim) Then
                        DataGridView1.Rows(c).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = c
                        mtgg = c
                        Exit For
                    ElseIf (i_n3.Trim.Contains(TextBox5.Text.Trim)) Then
                        DataGridView1.Rows(c).Selected = True
                        DataGridView1.FirstDisplayedScrollingRowIndex = c
                        mtgg = c
                        Exit For
                    End If

                End If
                ' Reaching the last row without a match scrolls back to the top and resets mtgg,
                ' so the next click wraps to row 0. A match on the last row exits before this
                ' check, leaving mtgg = cr11, and the next click then finds nothing and resets.
                If (c = cr11) Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2554")
        End Try
    End Sub

    ''' <summary>
    ''' Live search: on every edit the selection is cleared and the grid is scanned from row 0. The
    ''' first match is selected and recorded in mtgg, so a following Button5 click continues after
    ''' it.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

        Try
            lap_datagridveiw1()
            DataGridView1.ClearSelection()
            For c = 0 To cr11

                i_n1 = DataGridView1.Item(1, c).Value.ToString
                i_n2 = DataGridView1.Item(2, c).Value.ToString
                i_n3 = DataGridView1.Item(3, c).Value.ToString

                If (i_n1.Trim = TextBox5.Text.Trim) Then

                    DataGridView1.Rows(c).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = c
                    mtgg = c
                    Exit For

                ElseIf (i_n2 = TextBox5.Text.Trim) Then
                    DataGridView1.Rows(c).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = c
                    mtgg = c
                    Exit For
                ElseIf (i_n3.Trim.Contains(TextBox5.Text.Trim)) Then
                    DataGridView1.Rows(c).Selected = True
                    DataGridView1.FirstDisplayedScrollingRowIndex = c
                    mtgg = c
                    Exit For

                Else
                    ' Runs for each non-matching row and only ever unselects row 0.
                    DataGridView1.Rows(0).Selected = False

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2553")
        End Try
    End Sub

    ''' <summary>
    ''' RadioButton4 shows Panel2 in place of Panel3; unchecking it changes nothing.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If (RadioButton4.Checked = True) Then
            Panel2.Visible = True
            Panel3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The panel shown depends on which of RadioButton6 or RadioButton7 is checked. If neither is
    ''' checked, the panels stay as they were.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If (RadioButton5.Checked = True And RadioButton6.Checked = True) Then
            Panel2.Visible = False
            Panel3.Visible = True
        ElseIf (RadioButton5.Checked = True And RadioButton7.Checked = True) Then
            Panel2.Visible = True
            Panel3.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' CheckedChanged fires both for the option being checked and for the one being cleared, so
    ''' switching among these options can run the ToolStripButton1 handler twice.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        ToolStripButton1_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name where column t1 equals t2. Table and column names are
    ''' concatenated into the SQL, while the value is a parameter. Open is outside the Try, so a
    ''' connection failure goes to the caller instead of the message box.
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim stt As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmd4 As New SqlClient.SqlCommand(stt, oCmd.Connection)
        cmd4.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            cmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2109")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row from table_name; there is no WHERE clause.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim stt As String = "delete from " & table_name
        Dim cmd4 As New SqlClient.SqlCommand(stt, oCmd.Connection)
        Try
            cmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Type-ahead over active mklfa rows (mklfa8 = 1). An empty box hides the list. A single
    ''' character only clears the list without changing its visibility.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try

            Dim sy As String = TextBox1.Text.Trim
            ListBox2.Items.Clear()
            If sy = "" Then
                ListBox2.Visible = False
            Else
                If sy.Length > 1 Then
                    strSQL2 = "select * from mklfa where mklfa8 =1 and mklfa2 =@sy order by mklfa2 asc"
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@sy", sy)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    ' Exactly one exact match means the text is already complete, so the list is
                    ' hidden. Zero or several exact matches fall through to the substring search.
                    If kk2 = 0 Then
                        ListBox2.Visible = False

                    Else
                        strSQL2 = "select * from mklfa where mklfa2 like '%' + @sy + '%' and mklfa8 =1 order by mklfa2 asc"
                        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@sy", sy)
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        If kk2 < 0 Then
                            ListBox2.Visible = False
                            ' Focus goes back to the box and the caret moves to the end so typing
                            ' continues where it was.
                            TextBox1.Focus()
                            TextBox1.SelectionStart = TextBox1.Text.Length
                            TextBox1.SelectionLength = 0
                        ElseIf kk2 >= 0 Then
                            For i = 0 To kk2

                                data_row2 = data_set2.Tables(0).Rows(i)
                                ListBox2.Items.Add(data_row2.Item("mklfa2"))
                            Next
                            ListBox2.Visible = True
                            ListBox2.BringToFront()
                            TextBox1.Focus()

                            TextBox1.SelectionStart = TextBox1.Text.Length
                            TextBox1.SelectionLength = 0
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4717")
        End Try
    End Sub


    ''' <summary>
    ''' On leaving TextBox1, the text is resolved against active mklfa names. One exact match keeps
    ''' the text. Otherwise, no substring match clears it, a single substring match replaces it with
    ''' the full name, and several matches move focus into ListBox2 so the user picks one.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave

        Try
            Dim sy1 As String

            ListBox2.Items.Clear()

            sy1 = TextBox1.Text.Trim
            If sy1 = "" Then
                ListBox2.Visible = False
            Else
                If sy1.Length > 1 Then
                    strSQL2 = "select * from mklfa where mklfa8 =1 and mklfa2 =@sy order by mklfa2 asc"
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@sy", sy1)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 = 0 Then
                        ListBox2.Visible = False
                    Else
                        strSQL2 = "select * from mklfa where mklfa8 =1 and mklfa2 like '%' + @sy + '%' order by mklfa2 asc"
                        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@sy", sy1)
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        If kk2 < 0 Then
                            TextBox1.Focus()
                            TextBox1.SelectAll()
                            ListBox2.Visible = False
                            ' Setting Text raises TextBox1_TextChanged again; with an empty box
                            ' that handler only hides the list.
                            TextBox1.Text = ""
                        ElseIf kk2 = 0 Then
                            data_row2 = data_set2.Tables(0).Rows(kk2)
                            ' Replacing the text also raises TextChanged. It then finds this name
                            ' as the single exact match and keeps the list hidden.
                            TextBox1.Text = data_row2.Item("mklfa2")
                            ListBox2.Visible = False

                        ElseIf kk2 > 0 Then
                            For i = 0 To kk2

                                data_row2 = data_set2.Tables(0).Rows(i)
                                ListBox2.Items.Add(data_row2.Item("mklfa2"))
                            Next
                            ListBox2.Visible = True
                            ListBox2.BringToFront()
                            ListBox2.Focus()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4718")
        End Try

    End Sub


    ''' <summary>
    ''' Enter's character code 13 equals Keys.Enter, so Enter moves focus to the suggestion list.
    ''' Escape, code 27, clears the text and hides the list.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If (AscW(e.KeyChar) = Keys.Enter) Then
            ListBox2.[Select]()
            ListBox2.Focus()

        End If
        If (AscW(e.KeyChar) = Keys.Escape) Then
            TextBox1.Text = ""
            ListBox2.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Lists every active mklfa name without filtering, or hides the list when there are none.
    ''' </summary>
    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        Try

            ListBox2.Items.Clear()
            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 >= 0 Then

                For i = 0 To kk2

                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2.Item("mklfa2"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()

            Else
                ListBox2.Visible = False

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4718")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the start date to the value held in ffdate.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DateTimePicker1.Value = ffdate
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        DateTimePicker2.Value = Now
    End Sub

    ''' <summary>
    ''' Moves the start date one day forward and sets the end to the same day, so the range covers
    ''' that single day.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    ''' <summary>
    ''' Same as Button3 but one day back.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

End Class
