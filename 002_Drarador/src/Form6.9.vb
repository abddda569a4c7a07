' Writes rows to SQL Server tables, deletes rows from them, handles the click that starts deleting
' a receipt, and looks up a history row. The insert methods differ only in value count and
' connection string: each puts a fresh connection into the shared oCmd, binds @t1..@tN through
' add_params and runs one positional insert. The delete methods build no connection of their own
' and reuse oCmd.Connection, so oCmd must already hold one when they run. chk_orderz reports its
' result through get_order and now_orderz instead of a return value. Each database error is shown
' in a message box whose title carries a per-method code and is not rethrown.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    Private Sub add_params(ByVal cmd As SqlCommand, ByVal ParamArray values() As Object)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next
    End Sub

    ''' <summary>
    ''' Inserts 33 values with no column list, so they fill the table's columns in their defined
    ''' order, and the count and order of the arguments must match those columns. table_name is
    ''' joined into the SQL text as given, while the values travel as parameters. The connection
    ''' string is CSUD.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        ' Replacing oCmd here also decides which connection the delet_record methods use
        ' afterwards. oCmd itself runs no SQL in these methods and only carries the connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sql As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33)"
        Dim oucomma2 As SqlCommand = New SqlCommand(sql, oCmd.Connection)
        add_params(oucomma2, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33)
        ' Open sits inside the Try, so a connection failure is reported by the same message box.
        ' Finally closes the connection whether or not the insert ran, which leaves it closed for
        ' the next Open on oCmd.Connection.
        Try
            oCmd.Connection.Open()
            oucomma2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1704")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same steps as insert_record but for 35 columns, on CSUD, with its own error code
    ''' in the title.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sql As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35)"
        Dim oucomma2 As SqlCommand = New SqlCommand(sql, oCmd.Connection)
        add_params(oucomma2, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35)
        Try
            oCmd.Connection.Open()
            oucomma2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1707")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Six-column insert on CSUD whose first value arrives as an Integer.
    ''' </summary>
    Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sql As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6)"
        Dim oucomma2 As SqlCommand = New SqlCommand(sql, oCmd.Connection)
        ' CStr turns the Integer into text before binding, so 7 is sent as the string '7', and SQL
        ' Server has to convert it to the column's type.
        add_params(oucomma2, CStr(t1), t2, t3, t4, t5, t6)
        Try
            oCmd.Connection.Open()
            oucomma2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4806")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Five-column insert that connects with CSQD instead of CSUD. A delete that follows it
    ''' therefore runs against the CSQD database, because the delete reuses this connection.
    ''' </summary>
    Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        Dim sql As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5)"
        Dim oucomma2 As SqlCommand = New SqlCommand(sql, oCmd.Connection)
        add_params(oucomma2, t1, t2, t3, t4, t5)
        Try
            oCmd.Connection.Open()
            oucomma2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4807")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' 13-column insert, also on CSQD, so it too changes which database later deletes reach.
    ''' </summary>
    Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        Dim sql As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13)"
        Dim oucomma2 As SqlCommand = New SqlCommand(sql, oCmd.Connection)
        add_params(oucomma2, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13)
        Try
            oCmd.Connection.Open()
            oucomma2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4808")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' 34-column insert on CSUD.
    ''' </summary>
    Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sql As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34)"
        Dim oucomma2 As SqlCommand = New SqlCommand(sql, oCmd.Connection)
        add_params(oucomma2, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34)
        Try
            oCmd.Connection.Open()
            oucomma2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1703")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Three-column insert on CSUD.
    ''' </summary>
    Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sql As String = "insert into " & table_name & " values ( @t1,@t2,@t3)"
        Dim oucomma2 As SqlCommand = New SqlCommand(sql, oCmd.Connection)
        add_params(oucomma2, t1, t2, t3)
        Try
            oCmd.Connection.Open()
            oucomma2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4809")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' In demo mode (demo1 = 1), c_dem runs first and tajw is checked only after it. When tajw is
    ''' "d", GroupBox23 is shown, the three labels and three menu items are disabled, and the
    ''' handler returns before any confirmation appears.
    ''' </summary>
    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click

        If (demo1 = 1) Then
            c_dem("bond3")
            If (tajw = "d") Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False

                ToolStripMenuItem03.Enabled = False
                ToolStripMenuItem02.Enabled = False
                ToolStripMenuItem01.Enabled = False
                Exit Sub
            End If
        End If

        ' In every other case, the confirmation panel is raised above other controls and its
        ' prompt is chosen by close_lan: 1 or 3 gives Arabic and 2 gives English. Any other value
        ' leaves Label28 with its earlier text. The receipt number from TextBox1 is appended to
        ' the prompt.
        GroupBox1.Visible = True
        GroupBox1.BringToFront()
        If close_lan = "1" Or close_lan = "3" Then
            Label28.Text = "هل أنت متأكد من حذف السند" & TextBox1.Text
        ElseIf close_lan = "2" Then
            Label28.Text = "Are you sure to delete the receipt" & TextBox1.Text
        End If
        Button17.Select()
    End Sub

    ''' <summary>
    ''' Deletes rows where the column named by t1 equals t2 and bkind equals t3. table_name and t1
    ''' go into the SQL text unparameterised, so they must be real table and column names, while t2
    ''' and t3 are parameters, with Nothing sent as ''. No connection is created here: oCmd must
    ''' already hold one, and it must be closed, since SqlConnection.Open throws on an open
    ''' connection.
    ''' </summary>
    Sub delet_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        Dim sql As String = "delete from " & table_name & " where " & t1 & " = @t2 and bkind = @t3"
        Dim oucomma2 As SqlCommand = New SqlCommand(sql, oCmd.Connection)
        oucomma2.Parameters.AddWithValue("@t2", If(t2, ""))
        oucomma2.Parameters.AddWithValue("@t3", If(t3, ""))
        Try
            oCmd.Connection.Open()
            oucomma2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4795")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Single-condition form that removes every row whose t1 column equals t2. It has no bkind
    ''' filter, so it can remove more rows than delet_record for the same key.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim sql As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim oucomma2 As SqlCommand = New SqlCommand(sql, oCmd.Connection)
        oucomma2.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            oucomma2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4796")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Dim sql As String = "delete from " & table_name & " where " & t1 & " = @t2 and bkind = @t3 and acount = @t4"
        Dim oucomma2 As SqlCommand = New SqlCommand(sql, oCmd.Connection)
        oucomma2.Parameters.AddWithValue("@t2", If(t2, ""))
        oucomma2.Parameters.AddWithValue("@t3", If(t3, ""))
        oucomma2.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            oucomma2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4797")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up history rows with name = kind and number = numb, then sets get_order to 0 when
    ''' exactly one row matches, 1 when none or several match, and -1 on any error.
    ''' </summary>
    Sub chk_orderz(ByVal kind As String, ByVal numb As String)
        Try
            strSQL1 = "select * from history where name = @kind and number = @numb"
            ' The adapter is given the CSUD string, so Fill opens and closes its own connection,
            ' apart from oCmd.
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@kind", If(kind, ""))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@numb", If(numb, ""))
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            ' kk1 is the row count minus one, so it is 0 only for a single match. One row gives 0,
            ' no rows give -1 and three rows give 2, and the last two cases both take the Else
            ' branch.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If (kk1 = 0) Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' If bar is NULL, this conversion to String throws before get_order is set. The
                ' Catch then shows A2026 and sets get_order to -1, and the caller stops.
                now_orderz = data_row1("bar")
                get_order = 0
            Else
                ' now_orderz is assigned only on the single-match path. When get_order is 1 or -1,
                ' it keeps whatever value it held before.
                get_order = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2026")
            get_order = -1
        End Try
    End Sub

End Class
