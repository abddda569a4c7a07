' Gives this form its database routines and an employee code lookup, all against the SQL Server
' connection string CSUD. Each write routine opens its own connection and runs one statement. On
' error it shows a message box tagged with a code, and it closes the connection in Finally. The
' two employee checks report through variables such as des, level1 and useid rather than return
' values, so callers read those after the call. TextBox3 and ListBox1 form a search: typing or
' leaving the box queries employees whose chek is 0 or 2, and either fills the box or lists
' matching ecom codes, which Enter or double-click copies back.
Imports System.Data.SqlClient

Partial Public Class Form123
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets chek to t1 on every row of table_name whose ecom equals t2. A null t1 or t2 is bound as
    ''' an empty string. oCmd only carries the connection here, and the statement runs through a
    ''' separate command bound to that same connection.
    ''' </summary>
    Public Sub update_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim str_update As String = "update " & table_name & " set chek = @t1 where ecom = @t2"

        Dim update_command As New SqlCommand(str_update, oCmd.Connection)
        update_command.Parameters.AddWithValue("@t1", If(t1, ""))
        update_command.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            update_command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A1669")
        Finally
            ' Runs whether or not the update failed, so the connection opened above is never left
            ' open after an exception.
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The array order fixes the parameter order: t1 becomes @p0 and t136 becomes @p135.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136}
        ' The statement has no column list, so the values are matched to the table's columns by
        ' position.
        Dim str_insert As String = "insert into " & table_name & " values ( "
        ' Builds the placeholder list with a comma before every item but the first. For three
        ' values this would give "insert into T values ( @p0,@p1,@p2)"; here it yields 136
        ' placeholders.
        For n As Integer = 0 To values.Length - 1
            str_insert &= If(n = 0, "", ",") & "@p" & n
        Next
        str_insert &= ")"

        Dim insert_command As New SqlCommand(str_insert, oCmd.Connection)
        ' Uses the same "@p" & n names as the loop above, so each placeholder gets the value at
        ' the same index.
        For n As Integer = 0 To values.Length - 1
            insert_command.Parameters.AddWithValue("@p" & n, If(values(n), ""))
        Next
        Try
            oCmd.Connection.Open()
            insert_command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A1439")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates table_name with an identity primary key serial starting at 1 and 33 more columns.
    ''' Only orderz is int; the rest are varchar(MAX). acount, declaration, dedate and bkind are
    ''' declared not null, so inserts into the new table must supply them.
    ''' </summary>
    Public Sub insert_table(ByVal table_name As String)
        oCmd = New SqlCommand

        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim str_create As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' If a table of that name already exists, the create fails and the error reaches the
            ' message box below, leaving the table unchanged.
            str_create.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar(MAX),credit varchar(MAX),acount varchar(MAX) not null,declaration varchar(MAX) not null,dedate varchar(MAX) not null,bnumber varchar(MAX),bkind varchar(MAX) not null,bnote varchar(MAX),carde varchar(MAX), orderz int,amo varchar(MAX), amla varchar(MAX), price varchar(MAX),acunt1 varchar(MAX),acunt2 varchar(MAX),acunt3 varchar(MAX),acunt4 varchar(MAX),acunt5 varchar(MAX),acunt6 varchar(MAX),acunt7 varchar(MAX),acunt8 varchar(MAX),acunt9 varchar(MAX),acunt10 varchar(MAX),acunt11 varchar(MAX),acunt12 varchar(MAX),acunt13 varchar(MAX),acunt14 varchar(MAX),acunt15 varchar(MAX),acunt16 varchar(MAX),acunt17 varchar(MAX),acunt18 varchar(MAX),acunt19 varchar(MAX),acunt20 varchar(MAX))"
            str_create.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A1368")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a hierarchical code for a new employee from its parent and its own number g_number,
    ''' writing the code to des and the depth to level1. With no parent and g_number "5", des
    ''' becomes "05" and level1 becomes 1.
    ''' </summary>
    Public Sub sfraction(father_name As String, g_number As String)
        Try
            des = 0
            ' An empty father_name means a top-level entry, so no lookup is made.
            If father_name = "" Then
                des = "0" & g_number
                level1 = 1
            Else
                strSQL3 = "select * from employee where ecom = @father"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@father", father_name)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                ' kk3 is the last row index, so -1 means the parent ecom was not found; if several
                ' rows match, the last one is used.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' The child code is the parent's fraction with g_number appended, and the
                    ' depth is one below the parent. A parent with fraction "0512" and flength 2
                    ' plus g_number "3" gives des "05123" and level1 3.
                    pfra = data_row3("fraction")
                    level = data_row3("flength")
                    level1 = level + 1
                    des = pfra & g_number
                Else
                    des = "0" & g_number
                    level1 = 1
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A1312")
        End Try
    End Sub
    ''' <summary>
    ''' Checks that no other employee row uses the number anumber or the name aname, excluding the
    ''' row whose serial is t1 so a record being edited does not clash with itself. The result is
    ''' left in useid: 0 for no clash, 1 for a number clash, 3 for a name clash.
    ''' </summary>
    Public Sub chk_name(anumber As String, aname As String, t1 As String)
        Try
            useid = 0

            strSQL3 = "select * from employee where enumber = @anumber and serial <> @t1"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@anumber", If(anumber, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' A number clash stops the check, so the name is only tested when the number is free.
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                did = data_row3("ename")
                did1 = data_row3("enumber")
                ' close_lan "1" or "3" shows the Arabic warning and "2" the English one. Any other
                ' value shows no message, but useid is still set.
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من الرمز لأنه مستخدم في البطاقة : " & did1 & " " & did, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please check the code of this card because is it used : " & did1 & " " & did, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                End If
                useid = 1
            Else
                strSQL3 = "select * from employee where ename = @aname and serial <> @t1"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@aname", If(aname, ""))
                data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    did = data_row3("ename")
                    did1 = data_row3("enumber")
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء التحقق من الاسم لأنه مستخدم في البطاقة : " & did1 & " " & did, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Please check the enam of this card because is it used : " & did1 & " " & did, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If
                    useid = 3

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A1314")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen list entry into TextBox3 and hides the list; Enter in the list comes here
    ''' too.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        TextBox3.Text = ListBox1.SelectedItem
        ListBox1.Visible = False

    End Sub
    ''' <summary>
    ''' Escape hides the list, clears TextBox3 and returns focus to it. Enter accepts the selection
    ''' as a double-click would.
    ''' </summary>
    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox1.Visible = False
            TextBox3.Text = ""
            TextBox3.Select()
            TextBox3.Focus()
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox1_DoubleClick(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus into the list so the user can pick from it with the keyboard.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox1.Visible = False
            TextBox3.Text = ""
            TextBox3.Select()
            TextBox3.Focus()
        ElseIf e.KeyChar = ChrW(Keys.Enter) Then
            ListBox1.Select()
            ListBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' On leaving TextBox3, resolves the typed text against ecom codes containing it. No match
    ''' clears the box, and one match replaces the text with the full code. Several matches show the
    ''' list with focus on its first item.
    ''' </summary>
    Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave
        Try
            ListBox1.Items.Clear()
            Dim stitems As String = TextBox3.Text.Trim
            If stitems = "" Then
                ListBox1.Visible = False
            Else
                ' AND binds tighter than OR, so this reads as (ecom match and chek = 0) or (ecom
                ' match and chek = 2). The match is a substring search built from the parameter,
                ' not a prefix search.
                strSQL2 = "select * from employee where ecom like '%' + @stitems + '%' AND chek = 0 OR ecom like '%' + @stitems + '%' AND chek = 2 order by ename asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@stitems", stitems)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                ' kk2 is the last row index: below 0 means no rows, 0 means exactly one row, above
                ' 0 means several.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox1.Visible = False
                    TextBox3.Text = ""
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox3.Text = data_row2("ecom")
                    ListBox1.Visible = False
                ElseIf kk2 > 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox1.Items.Add(data_row2("ecom"))
                    Next
                    ListBox1.Visible = True
                    ListBox1.Select()
                    ListBox1.Focus()
                    ListBox1.SetSelected(0, True)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A1292")
        End Try
    End Sub
    ''' <summary>
    ''' Re-queries on every text change. An exact ecom match on exactly one row hides the list;
    ''' otherwise every code containing the text is listed without moving focus, so typing can
    ''' continue.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Try
            ListBox1.Items.Clear()
            Dim stitems As String = TextBox3.Text.Trim
            If stitems = "" Then
                ListBox1.Visible = False
            Else

                strSQL2 = "select * from employee where ecom = @stitems AND chek = 0 OR ecom = @stitems AND chek = 2 order by ename asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@stitems", stitems)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Only a single exact match stops here. If two or more rows share the exact code,
                ' the substring search below still runs and lists them.
                If kk2 = 0 Then
                    ListBox1.Visible = False
                    Exit Sub
                End If
                strSQL2 = "select * from employee where ecom like '%' + @stitems + '%' AND chek = 0 OR ecom like '%' + @stitems + '%' AND chek = 2 order by ename asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@stitems", stitems)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox1.Visible = False
                    Exit Sub
                ElseIf kk2 >= 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox1.Items.Add(data_row2("ecom"))
                    Next
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A1291")
        End Try
    End Sub

    ''' <summary>
    ''' Lists every employee whose chek is 0 or 2, ordered by fraction so entries come out in order
    ''' of their hierarchical codes.
    ''' </summary>
    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        Try
            ListBox1.Items.Clear()
            strSQL2 = "select * from employee where chek = 0 or chek =2 order by fraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox1.Visible = False
                Exit Sub
            Else
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row2("ecom"))
                Next
                ListBox1.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A1292")
        End Try
    End Sub
    ''' <summary>
    ''' Escape hides both lookup lists.
    ''' </summary>
    Private Sub TabControl1_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox1.Visible = False
            ListBox2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

End Class
