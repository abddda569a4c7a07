' Form17 drives a report screen: hovering over its labels, or moving focus on and off its buttons,
' toggles an underline on Label4 and Label30. A click on Label30 or Label29 turns the shared
' my_rank into a report key in bond_kind and opens a Form18 preview. When Process1 exits, mdraw1
' reads the flagged treetable1 rows through CSUD and collects each distinct last_mer value in
' ListBox3. It clears a table derived from each value, then hands every row to mdraw and every
' distinct value to get_lis. Other helpers insert 70-value rows, empty a whole table or count
' filled DataGrid1 rows over CSQD, and closing the form empties seven tables.
Partial Public Class Form17
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by mdraw1 with the treetable1 query and its first result table, and kept in fields
    ''' after the call returns.
    ''' </summary>
    Private data_adapter As SqlClient.SqlDataAdapter
    Private data_table As DataTable

    ''' <summary>
    ''' Leaving Button1 puts Label4 and Label5 back to plain bold; e is passed as Nothing because
    ''' the called handler never reads it.
    ''' </summary>
    Private Sub Button1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Leave
        Label6_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' The reset must run first: calling Label4_MouseMove first and Label6_MouseMove second would
    ''' clear the underline that focus on Button2 is meant to show.
    ''' </summary>
    Private Sub Button2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Enter
        Label6_MouseMove(sender, Nothing)
        Label4_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Leave
        Label6_MouseMove(sender, Nothing)
    End Sub
    ''' <summary>
    ''' The same seven tables are emptied through delet_record on every close, in this order; the
    ''' CancelEventArgs is never set, so the close always goes ahead.
    ''' </summary>
    Private Sub Form17_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        delet_record("tfirst")
        delet_record("tcom")
        delet_record("tcom1")
        delet_record("tcom2")
        delet_record("tbalance")
        delet_record("tdebt")
        delet_record("tcredit")
    End Sub
    Private Sub Label30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label30.Click
        Try
            Dim frm_add As New Form18
            ' my_rank 1 to 7 selects frep1 to frep7, so rank 3 gives "frep3"; any other rank
            ' leaves bond_kind at its previous value. bond_kind is assigned before Show.
            If my_rank = 1 Then
                bond_kind = "frep1"
            ElseIf my_rank = 2 Then
                bond_kind = "frep2"
            ElseIf my_rank = 3 Then
                bond_kind = "frep3"
            ElseIf my_rank = 4 Then
                bond_kind = "frep4"
            ElseIf my_rank = 5 Then
                bond_kind = "frep5"
            ElseIf my_rank = 6 Then
                bond_kind = "frep6"
            ElseIf my_rank = 7 Then
                bond_kind = "frep7"
            End If
            frm_add.Text = "معاينة تقرير " + Label20.Text + " الختامي"
            frm_add.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1958")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of exactly 70 values in column order, since the SQL names no columns. The
    ''' values go in as parameters, while table_name is pasted into the text as given. A Nothing
    ''' argument is stored as an empty string. An SQL error is shown in a message box and is not
    ''' passed to the caller.
    ''' </summary>
    Public Sub insert_record_h(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSQD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70}
        ' With 70 values this builds "insert into T values (@p1,@p2,...,@p70)".
        Dim s = "insert into " + table_name + " values (" + String.Join(",", Enumerable.Range(1, vals.Length).Select(Function(i) "@p" & i)) + ")"
        Dim oOleDbCommand As New SqlClient.SqlCommand(s, oCmd.Connection)
        For i As Integer = 0 To vals.Length - 1
            ' Index i is bound to @p(i+1), so t1 fills @p1, the first column.
            oOleDbCommand.Parameters.AddWithValue("@p" & (i + 1), If(vals(i), ""))
        Next
        Try
            ' Open is inside the Try, so a connection failure also ends in the message box; the
            ' Finally closes the connection either way.
            oCmd.Connection.Open()
            oOleDbCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1870")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row of table_name with no filter. Open comes before the Try, so a connection
    ''' failure escapes to the caller instead of showing a message box.
    ''' </summary>
    Public Sub delet_record_h(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New System.Data.SqlClient.SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim s = "delete from " + table_name
        Dim oOleDbCommand As New SqlClient.SqlCommand(s, oCmd.Connection)
        Try
            oOleDbCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1869")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Counts DataGrid1 rows from the top until the first row whose column 0 and column mest+1 are
    ''' both empty. cr_h starts at -1, so it ends as the index of the last filled row. For example,
    ''' with mest = 2 and rows 0 to 4 filled, row 5 stops the count at cr_h = 4. Any exception ends
    ''' the count silently with cr_h as far as it got.
    ''' </summary>
    Public Sub lap_datagrid_h()
        Try
            cr_h = -1 : Dim m As Integer = 0
            Do
                If mest = 1 Then
                    If DataGrid1.Item(m, 0).ToString <> "" Or DataGrid1.Item(m, 2).ToString <> "" Then
                        cr_h = cr_h + 1
                    Else
                        Exit Do
                    End If
                ElseIf mest = 2 Then
                    If DataGrid1.Item(m, 0).ToString <> "" Or DataGrid1.Item(m, 3).ToString <> "" Then
                        cr_h = cr_h + 1
                    Else
                        Exit Do
                    End If
                ElseIf mest = 3 Then
                    If DataGrid1.Item(m, 0).ToString <> "" Or DataGrid1.Item(m, 4).ToString <> "" Then
                        cr_h = cr_h + 1
                    Else
                        Exit Do
                    End If
                ElseIf mest = 4 Then
                    If DataGrid1.Item(m, 0).ToString <> "" Or DataGrid1.Item(m, 5).ToString <> "" Then
                        cr_h = cr_h + 1
                    Else
                        Exit Do
                    End If
                ElseIf mest = 5 Then
                    If DataGrid1.Item(m, 0).ToString <> "" Or DataGrid1.Item(m, 6).ToString <> "" Then
                        cr_h = cr_h + 1
                    Else
                        Exit Do
                    End If
                ElseIf mest = 6 Then
                    If DataGrid1.Item(m, 0).ToString <> "" Or DataGrid1.Item(m, 7).ToString <> "" Then
                        cr_h = cr_h + 1
                    Else
                        Exit Do
                    End If
                ElseIf mest = 7 Then
                    If DataGrid1.Item(m, 0).ToString <> "" Or DataGrid1.Item(m, 8).ToString <> "" Then
                        cr_h = cr_h + 1
                    Else
                        Exit Do
                    End If
                End If

                ' m is the row index passed to Item(row, column); the loop ends by Exit Do, an
                ' exception or the bound.
                m = m + 1
            Loop While m <= 10000000
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Label30_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label30.MouseMove
        ' The reset runs first, then the underline is applied; Label31 surrounds Label30, so a
        ' mouse move over Label31 clears the underline again.
        Call Label31_MouseMove(sender, e)
        Me.Label30.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label31_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label31.MouseMove
        Label30.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Rebuilds the listed data each time Process1 exits.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        mdraw1()
    End Sub

    ''' <summary>
    ''' Reads rows with mchek 1 or 6, ordered by mfraction. Each last_mer seen for the first time is
    ''' passed through Modify_table three times and delet_record1 is run on the result. Every row
    ''' goes to mdraw, and afterwards get_lis runs once per distinct last_mer in order of first
    ''' appearance. For last_mer values A, A, B this gives two clears, three mdraw calls and
    ''' ListBox3 = A, B.
    ''' </summary>
    Sub mdraw1()
        Dim n, m_mystr As String
        Dim p As Integer
        Try
            Dim vr As DataSet = New DataSet
            ListBox3.Items.Clear()
            m_mystr = "select * from treetable1 where mchek = 1 or mchek = 6 order by mfraction"
            data_adapter = New SqlClient.SqlDataAdapter(m_mystr, CSUD)
            vr = New DataSet
            data_adapter.Fill(vr)
            data_table = vr.Tables(0)
            Dim index, j As Integer
            Dim drv As DataRow
            For index = 0 To vr.Tables(0).Rows.Count - 1
                drv = vr.Tables(0).Rows(index)
                ' The first value is cleared and listed here; the scan below then matches it, p
                ' becomes 0 and it is not cleared twice.
                If ListBox3.Items.Count = 0 Then
                    ListBox3.Items.Add(drv("last_mer"))
                    n = Modify_table(CStr(drv("last_mer")))
                    n = Modify_table(n)
                    n = Modify_table(n)
                    delet_record1(n)
                End If
                ' p ends as 0 as soon as a match is found, or as 1 after the whole list is scanned
                ' without one; the list is never empty here, so p is set again for every row.
                For j = 0 To ListBox3.Items.Count - 1
                    If ListBox3.Items.Item(j) = drv("last_mer") Then
                        p = 0 : Exit For
                    ElseIf ListBox3.Items.Item(j) <> drv("last_mer") Then
                        p = 1
                    End If
                Next
                If p = 1 Then
                    n = Modify_table(CStr(drv("last_mer")))
                    n = Modify_table(n)
                    n = Modify_table(n)
                    ' The derived table is cleared before the value is listed, so later rows with
                    ' the same last_mer skip the clear.
                    delet_record1(n)
                    ListBox3.Items.Add(drv("last_mer"))
                End If
                mdraw(drv("mcom"), drv("last_mer"))
            Next
            ' lis_coun is left holding the number of distinct last_mer values.
            lis_coun = ListBox3.Items.Count
            For index = 0 To lis_coun - 1
                get_lis(ListBox3.Items(index))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1838")
        End Try
    End Sub


    ''' <summary>
    ''' Label4 (close) is underlined under the mouse; Label6 around it puts Label4 and Label5 back to
    ''' plain bold, as Label30 and Label31 do.
    ''' </summary>
    Private Sub Label4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseMove
        Label4.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label6.MouseMove
        Label4.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
        Label5.Font = New Font("Traditional Arabic", 14, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Label29 is declared with Label30 and Label31, the preview link and its hover frame; a
    ''' click on it opens the same preview of the chosen final report.
    ''' </summary>
    Private Sub Label29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label29.Click
        Label30_Click(sender, e)
    End Sub
End Class
