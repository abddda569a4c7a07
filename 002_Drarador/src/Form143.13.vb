' Writes form data into SQL Server tables through a family of positional insert helpers, and adds
' a new entry to the mklfa table when the text typed into ComboBox19 is not yet listed there. Each
' insert helper packs its arguments into an array, builds "insert into <table> values
' (@t1,...,@tN)" with one placeholder per element, binds element k-1 to @tk, and runs the command
' on a new connection made from the CSUD connection string. The helpers differ only in how many
' values they take (6, 10, 26, 33, 34, 74 or 170) and in the code shown in their error box. mklfa
' reads ComboBox19, looks for a matching row, works out the next number and a zero-padded code,
' inserts through insert_record101, and then rebuilds the combo box list. Errors from opening the
' connection or running the SQL are shown in a message box and not rethrown, so callers carry on
' as if the work succeeded.
Imports System.Data.SqlClient
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one row of 33 values into table_name. The statement has no column list, so the
    ''' values fill the table's insertable columns by position: their count and order must match t1
    ''' to t33, or the server rejects the row and only the message box reports it.
    ''' </summary>
    Public Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, _
                              ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, _
                              ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, _
                              ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, _
                              ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, _
                              ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, _
                              ByVal t33 As String)
        ' The form-level oCmd field is replaced on every call and serves only to carry the
        ' connection; the SQL itself runs through oCmd1 below.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Putting the arguments into an array lets the two loops below build the placeholders and
        ' bind the values from values.Length, so the placeholder count always equals the value
        ' count.
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        ' Only the table name is pasted into the SQL text; every value travels as a parameter. The
        ' loop starts at 2 because @t1 is already in place, e.g. three values would give "insert
        ' into T values ( @t1,@t2,@t3)".
        Dim str As String = "insert into " & table_name & " values ( @t1"
        For n As Integer = 2 To values.Length
            str = str & ",@t" & n
        Next
        str = str & ")"
        Dim oCmd1 As SqlCommand = New SqlCommand(str, oCmd.Connection)
        For n As Integer = 1 To values.Length
            ' Parameter @tn takes array element n-1 because the names are 1-based and the array is
            ' 0-based. A Nothing argument is sent as an empty string, not as SQL NULL.
            ' AddWithValue types each parameter from the .NET String, so the server converts the
            ' text to each column's own type and fails the insert if a value cannot be converted.
            oCmd1.Parameters.AddWithValue("@t" & n, If(values(n - 1), ""))
        Next
        Try
            ' The connection is opened only after the command is fully built, and the Finally
            ' block closes it whether the insert succeeded or threw.
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' After the box is shown the exception is dropped, so the caller cannot tell a failed
            ' insert from a successful one.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2558")
        Finally
            ' Closing a connection that never opened does not throw, so this line also runs
            ' cleanly when Open itself failed.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same positional insert as insert_record1, for a table whose insertable columns take 26
    ''' values in the order t1 to t26.
    ''' </summary>
    Public Sub insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, _
                              ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, _
                              ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, _
                              ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, _
                              ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26}
        ' Produces placeholders @t1 to @t26, one for each of the 26 array elements.
        Dim str As String = "insert into " & table_name & " values ( @t1"
        For n As Integer = 2 To values.Length
            str = str & ",@t" & n
        Next
        str = str & ")"
        Dim oCmd1 As SqlCommand = New SqlCommand(str, oCmd.Connection)
        For n As Integer = 1 To values.Length
            ' As in the other helpers, a Nothing argument is stored as an empty string.
            oCmd1.Parameters.AddWithValue("@t" & n, If(values(n - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Failures here are reported with code A2559 and not passed on to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2559")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same positional insert for 34 values, t1 to t34, matched by position to the table's
    ''' insertable columns.
    ''' </summary>
    Public Sub insert_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, _
                              ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, _
                              ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, _
                              ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, _
                              ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, _
                              ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, _
                              ByVal t33 As String, ByVal t34 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
        Dim str As String = "insert into " & table_name & " values ( @t1"
        For n As Integer = 2 To values.Length
            str = str & ",@t" & n
        Next
        str = str & ")"
        Dim oCmd1 As SqlCommand = New SqlCommand(str, oCmd.Connection)
        For n As Integer = 1 To values.Length
            ' Element n-1 is bound to @tn, so t34 ends up in @t34, the last placeholder built
            ' above.
            oCmd1.Parameters.AddWithValue("@t" & n, If(values(n - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Failures here are reported with code A2560 and not passed on to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2560")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same positional insert for 74 values, t1 to t74; the table must take exactly this many
    ''' values in this order.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, _
                          ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, _
                          ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, _
                          ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, _
                          ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, _
                          ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, _
                          ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, _
                          ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, _
                          ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, _
                          ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, _
                          ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, _
                          ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                  t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74}
        Dim str As String = "insert into " & table_name & " values ( @t1"
        For n As Integer = 2 To values.Length
            str = str & ",@t" & n
        Next
        str = str & ")"
        Dim oCmd1 As SqlCommand = New SqlCommand(str, oCmd.Connection)
        For n As Integer = 1 To values.Length
            ' Each of the 74 values is bound as text, with Nothing replaced by an empty string.
            oCmd1.Parameters.AddWithValue("@t" & n, If(values(n - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Failures here are reported with code A2665 and not passed on to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2665")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same positional insert for 170 values, t1 to t170, matched by position to the table's
    ''' insertable columns.
    ''' </summary>
    Public Sub insert_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, _
                           ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, _
                           ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, _
                           ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, _
                           ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, _
                           ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, _
                           ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, _
                           ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, _
                           ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, _
                           ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, _
                           ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, _
                           ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, _
                           ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, _
                           ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, _
                           ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, _
                           ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, _
                           ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, _
                           ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                  t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
                                  t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
                                  t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
                                  t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
                                  t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
                                  t161, t162, t163, t164, t165, t166, t167, t168, t169, t170}
        Dim str As String = "insert into " & table_name & " values ( @t1"
        For n As Integer = 2 To values.Length
            str = str & ",@t" & n
        Next
        str = str & ")"
        Dim oCmd1 As SqlCommand = New SqlCommand(str, oCmd.Connection)
        For n As Integer = 1 To values.Length
            ' All 170 parameters are added to the one command, so the row is written in a single
            ' statement or not at all.
            oCmd1.Parameters.AddWithValue("@t" & n, If(values(n - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Failures here are reported with code A2556 and not passed on to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2556")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks for the trimmed ComboBox19 text among mklfa rows with mklfa8 = 1; when no row matches,
    ''' it appends a row carrying that text with the next number and a three-digit code, then
    ''' reloads the combo box from the table. Text that already exists leaves both the table and the
    ''' list unchanged.
    ''' </summary>
    Public Sub mklfa()
        Dim MockLili As String, gety As String, gety1 As String
        Try
            MockLili = ComboBox19.Text.Trim
            ' A blank or whitespace-only entry does nothing, so no empty name is ever inserted.
            If MockLili = "" Then Exit Sub
            query20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", MockLili)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            ' kk20 holds the index of the last row found, so -1 means no row with mklfa8 = 1
            ' carries this name.
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then
                ' Sorting by length first and then by text puts digit strings in numeric order,
                ' e.g. "9" before "10" before "100", where plain text order would put "10" and
                ' "100" before "9".
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by len(mklfa4), mklfa4"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    ' The last row in that order is the one with the greatest mklfa4.
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ' The next number is that row's mklfa1 plus one, e.g. mklfa1 = 41 gives 42. It
                    ' is taken from the row with the greatest mklfa4, not from the greatest
                    ' mklfa1.
                    gety = data_row1("mklfa1") + 1
                Else
                    ' When no row has mklfa3 = '1', numbering starts at 1.
                    gety = 1
                End If
                ' gety is a string compared with numbers, so it is converted to a number first.
                ' For example, 7 gives "007", 42 gives "042", and 123 or 1000 stays as it is.
                If gety <= 9 Then
                    gety1 = "00" & gety
                ElseIf gety <= 99 Then
                    gety1 = "0" & gety
                Else
                    gety1 = gety
                End If
                ' The new row is written by position: the number, the typed name, 1, the padded
                ' code, 0, an empty string, 1, 1 and two empty strings. The integer arguments
                ' become strings through implicit conversion to the String parameters. If the
                ' insert fails, its own message box appears and this method still goes on to
                ' reload the list.
                insert_record101("mklfa", gety, MockLili, 1, gety1, 0, "", 1, 1, "", "")
                ' The list is rebuilt from every row with mklfa8 = 1, sorted by mklfa2, so a newly
                ' added name appears in its sorted place.
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ComboBox19.Items.Clear()
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    ' A single blank item goes at the top, and only when at least one row was
                    ' read, so the user can also choose an empty value.
                    If i = 0 Then ComboBox19.Items.Add("")
                    ComboBox19.Items.Add(data_row20("mklfa2"))
                Next i
            End If
        Catch ex As Exception
            ' Any failure in the lookup, the numbering or the reload ends here, leaving the list
            ' as it was at that point.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2441")
        End Try
    End Sub
    ''' <summary>
    ''' Ten-value version of the positional insert, used by mklfa to add rows to the mklfa table.
    ''' </summary>
    Public Sub insert_record101(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The array length fixes the placeholder count at ten, so the target table must take
        ' exactly ten values in this order.
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        Dim str As String
        str = "insert into " & table_name & " values ( @t1"
        For n As Integer = 2 To values.Length
            str = str & ",@t" & n
        Next
        str = str & ")"
        Dim oCmd1 As SqlCommand = New SqlCommand(str, oCmd.Connection)
        For n As Integer = 1 To values.Length
            oCmd1.Parameters.AddWithValue("@t" & n, If(values(n - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Failures here are reported with code A2442 and not passed on to mklfa.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2442")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Six-value version whose first and third values arrive as Integer.
    ''' </summary>
    Public Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' CStr turns the two integers into text so they are bound as strings like the others;
        ' since an Integer can never be Nothing, only t2, t4, t5 and t6 can fall back to an empty
        ' string.
        Dim values As String() = {CStr(t1), t2, CStr(t3), t4, t5, t6}
        Dim str As String
        str = "insert into " & table_name & " values ( @t1"
        For n As Integer = 2 To values.Length
            str = str & ",@t" & n
        Next
        str = str & ")"
        Dim oCmd1 As SqlCommand = New SqlCommand(str, oCmd.Connection)
        For n As Integer = 1 To values.Length
            oCmd1.Parameters.AddWithValue("@t" & n, If(values(n - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Failures here are reported with code A2568 and not passed on to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2568")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
