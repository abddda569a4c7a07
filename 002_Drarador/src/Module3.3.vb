' Helpers in this part of Module3 each build one SQL Server statement, run it on a new connection
' made from CSUD, show a message box with a routine-specific code on any exception, and close the
' connection in Finally. Table and column names are joined into the SQL text. Values go through
' add_parameters in the same order as the @p1..@pN placeholders in that text. fix_bill9 and
' fix_bill_1 load a whole table into memory and call the update helpers once per row. All of these
' routines share the module fields oCmd, CSUD and the numbered adapter, data set and row fields,
' and each call overwrites them.
Partial Module Module3
    ''' <summary>
    ''' Updates four columns of the one or more rows whose key column t1 equals t2. The odd
    ''' arguments t3, t5, t7 and t9 are column names, and each even argument after it is the value
    ''' for that column.
    ''' </summary>
    Sub update_record14(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String)
        ' oCmd is never executed here. It only holds the new connection that cmd borrows, and it
        ' replaces whatever command the module field held before.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' Example: update_record14("T","id","7","a","x","b","y","c","z","d","w") gives "update T
        ' set  a = @p1 ,b = @p2,c = @p3,d = @p4 where id = @p5".
        Dim strSQL2 As String = "update " & table_name & " set  " & t3 & " = @p1 ," & t5 & " = @p2," & t7 & " = @p3," & t9 & " = @p4 where " & t1 & " = @p5"
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        ' The key value t2 is passed last because the key placeholder @p5 comes after the four set
        ' values in the SQL text. In the example above, the values x, y, z, w and 7 line up with
        ' @p1 through @p5.
        add_parameters(cmd, t4, t6, t8, t10, t2)
        Try
            oCmd.Connection.Open()
            ' The affected-row count is discarded, so a key that matches no row finishes silently
            ' with no message.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception is shown and swallowed, not rethrown, so the caller cannot tell that
            ' the update failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2606")
        Finally
            ' This runs whether or not Open succeeded. Close on a SqlConnection that never opened
            ' does not throw.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' This is the two-column version of update_record14: t3 = t4 and t5 = t6 are set where t1 =
    ''' t2.
    ''' </summary>
    Sub update_record13(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' Example: update_record13("T","id","7","a","x","b","y") gives "update T set a = @p1,b =
        ' @p2 where id = @p3" with values x, y and 7.
        Dim strSQL2 As String = "update " & table_name & " set " & t3 & " = @p1," & t5 & " = @p2 where " & t1 & " = @p3"
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        add_parameters(cmd, t4, t6, t2)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2604")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 74 values. The statement has no column list, so the values must follow
    ''' the table's column order and there must be exactly one value for each column the insert
    ''' expects.
    ''' </summary>
    Sub insert_record511(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String, t55 As String, t56 As String, t57 As String, t58 As String, t59 As String, t60 As String, t61 As String, t62 As String, t63 As String, t64 As String, t65 As String, t66 As String, t67 As String, t68 As String, t69 As String, t70 As String, t71 As String, t72 As String, t73 As String, t74 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The statement has 74 placeholders, @p1 to @p74, and add_parameters below receives t1 to
        ' t74 in that same order. Adding a column to the table means changing the parameters, this
        ' text and the call together.
        Dim strSQL2 As String = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30,@p31,@p32,@p33,@p34,@p35,@p36,@p37,@p38,@p39,@p40,@p41,@p42,@p43,@p44,@p45,@p46,@p47,@p48,@p49,@p50,@p51,@p52,@p53,@p54,@p55,@p56,@p57,@p58,@p59,@p60,@p61,@p62,@p63,@p64,@p65,@p66,@p67,@p68,@p69,@p70,@p71,@p72,@p73,@p74)"
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        add_parameters(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The code A2597 in the title tells which insert failed, because the four insert
            ' routines differ only in value count and code.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2597")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as insert_record511, but with 60 positional values for a table whose column
    ''' order and count match.
    ''' </summary>
    Sub insert_record512(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String, t55 As String, t56 As String, t57 As String, t58 As String, t59 As String, t60 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' 60 placeholders, matching t1 to t60 one-to-one.
        Dim strSQL2 As String = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30,@p31,@p32,@p33,@p34,@p35,@p36,@p37,@p38,@p39,@p40,@p41,@p42,@p43,@p44,@p45,@p46,@p47,@p48,@p49,@p50,@p51,@p52,@p53,@p54,@p55,@p56,@p57,@p58,@p59,@p60)"
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        add_parameters(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5200")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern with 100 positional values. A mismatch between the table's column count and
    ''' this placeholder count fails in SQL Server, and that failure surfaces only as the A5203
    ''' message box.
    ''' </summary>
    Sub insert_record513(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String, t55 As String, t56 As String, t57 As String, t58 As String, t59 As String, t60 As String, t61 As String, t62 As String, t63 As String, t64 As String, t65 As String, t66 As String, t67 As String, t68 As String, t69 As String, t70 As String, t71 As String, t72 As String, t73 As String, t74 As String, t75 As String, t76 As String, t77 As String, t78 As String, t79 As String, t80 As String, t81 As String, t82 As String, t83 As String, t84 As String, t85 As String, t86 As String, t87 As String, t88 As String, t89 As String, t90 As String, t91 As String, t92 As String, t93 As String, t94 As String, t95 As String, t96 As String, t97 As String, t98 As String, t99 As String, t100 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' 100 placeholders, matching t1 to t100 in order.
        Dim strSQL2 As String = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30,@p31,@p32,@p33,@p34,@p35,@p36,@p37,@p38,@p39,@p40,@p41,@p42,@p43,@p44,@p45,@p46,@p47,@p48,@p49,@p50,@p51,@p52,@p53,@p54,@p55,@p56,@p57,@p58,@p59,@p60,@p61,@p62,@p63,@p64,@p65,@p66,@p67,@p68,@p69,@p70,@p71,@p72,@p73,@p74,@p75,@p76,@p77,@p78,@p79,@p80,@p81,@p82,@p83,@p84,@p85,@p86,@p87,@p88,@p89,@p90,@p91,@p92,@p93,@p94,@p95,@p96,@p97,@p98,@p99,@p100)"
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        add_parameters(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5203")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern with 78 positional values, reported as A5223 on failure.
    ''' </summary>
    Sub insert_record514(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String, t55 As String, t56 As String, t57 As String, t58 As String, t59 As String, t60 As String, t61 As String, t62 As String, t63 As String, t64 As String, t65 As String, t66 As String, t67 As String, t68 As String, t69 As String, t70 As String, t71 As String, t72 As String, t73 As String, t74 As String, t75 As String, t76 As String, t77 As String, t78 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' 78 placeholders, matching t1 to t78 in order.
        Dim strSQL2 As String = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30,@p31,@p32,@p33,@p34,@p35,@p36,@p37,@p38,@p39,@p40,@p41,@p42,@p43,@p44,@p45,@p46,@p47,@p48,@p49,@p50,@p51,@p52,@p53,@p54,@p55,@p56,@p57,@p58,@p59,@p60,@p61,@p62,@p63,@p64,@p65,@p66,@p67,@p68,@p69,@p70,@p71,@p72,@p73,@p74,@p75,@p76,@p77,@p78)"
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        add_parameters(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5223")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Twenty-two column version of update_record14. The key column and value are t1 and t2, and
    ''' the pairs run from (t3, t4) up to (t45, t46).
    ''' </summary>
    Sub update_record10(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String,
                        t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String,
                        t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String,
                        t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String,
                        t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String,
                        t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String,
                        t42 As String, t43 As String, t44 As String, t45 As String, t46 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' Each odd argument from t3 to t45 is a column name. The column name t(2k+1) is set to
        ' @pk, so t3 gets @p1, t25 gets @p12 and t45 gets @p22. The key column t1 uses @p23.
        Dim strSQL2 As String = "update " & table_name & " set " & t3 & " = @p1 ," & t5 & " = @p2," & t7 & " = @p3," & t9 & " = @p4," & t11 & " = @p5," & t13 & " = @p6," & t15 & " = @p7," & t17 & " = @p8," & t19 & " = @p9," & t21 & " = @p10," & t23 & " = @p11," & t25 & " = @p12," & t27 & " = @p13," & t29 & " = @p14," & t31 & " = @p15," & t33 & " = @p16," & t35 & " = @p17," & t37 & " = @p18," & t39 & " = @p19," & t41 & " = @p20," & t43 & " = @p21," & t45 & " = @p22 where " & t1 & " = @p23"
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        ' The even arguments t4 to t46 supply @p1 to @p22 in order, and t2 supplies @p23 last for
        ' the where clause.
        add_parameters(cmd, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42,
            t44, t46, t2)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2594")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' For every bill9 row, looks up the codes held in bill910 and bill926 in treetable1, using
    ''' only rows with mchek = 1. When a match exists, it writes that tree row's mname and mnumber
    ''' back into the bill9 row through update_record and update_record4, keyed by serial.
    ''' </summary>
    Function fix_bill9() 'بيانات الاصناف - و الزبون الرئيسي
        Try
            oCmd = New SqlClient.SqlCommand ' تحديث مواد الفاتورة
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)

            Dim acount, mnumber, bnumber, mname, bill10_text As String
            Dim serial As Integer

            ' All rows are read once into data_set1 before any update runs. The updates therefore
            ' never change the values this loop reads, and the second lookup for a row still sees
            ' the bill926 value as it was originally loaded.
            query1 = "select * from bill9 order by bill901, bill933"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' da1 is the last row index. An empty bill9 gives -1, so the loop body never runs.
            da1 = data_set1.Tables(0).Rows.Count - 1
            Dim i As Integer
            For i = 0 To da1
                data_row1 = data_set1.Tables(0).Rows(i)
                ' Assigning the Item value to a String fails when the column holds a database
                ' null. That exception reaches the outer Catch and ends the loop for all remaining
                ' rows.
                bnumber = data_row1.Item("bill910") 'الحساب   :bill910 - bill9
                acount = data_row1.Item("bill901")
                serial = data_row1.Item("serial")
                ' An empty bill910 skips the lookup, and the bill926 step below still runs for the
                ' row.
                If bnumber <> "" Then
                    strSQL21 = "select * from treetable1 where mcom = @mcom and mchek = 1 " ' اسم القسم    
                    data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21, CSUD)
                    data_adapter21.SelectCommand.Parameters.AddWithValue("@mcom", bnumber)
                    data_set21 = New DataSet
                    data_adapter21.Fill(data_set21)
                    ' kk21 is the last index of the matches. If three tree rows match, kk21 = 2
                    ' and the last one is used. If none match, kk21 = -1 and the row is left
                    ' unchanged.
                    kk21 = data_set21.Tables(0).Rows.Count - 1
                    If kk21 >= 0 Then
                        data_row21 = data_set21.Tables(0).Rows(kk21)
                        mnumber = data_row21.Item("mnumber")
                        mname = data_row21.Item("mname")
                        ' Through update_record, bill910 receives mname and bill940 receives
                        ' mnumber for this serial. After this update, bill910 holds the name
                        ' rather than the code that was looked up.
                        update_record("bill9", mname, mnumber, serial)
                    End If
                End If
                'قسم المادة    : bill926 - bill9  
                bill10_text = data_row1.Item("bill926")
                ' This lookup is separate from the first one. It uses the same tree query with
                ' bill926 as the code, and an empty bill926 skips it.
                If bill10_text <> "" Then
                    strSQL21 = "select * from treetable1 where mcom = @mcom and mchek = 1 " ' اسم القسم    
                    data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21, CSUD)
                    data_adapter21.SelectCommand.Parameters.AddWithValue("@mcom", bill10_text)
                    data_set21 = New DataSet
                    data_adapter21.Fill(data_set21)
                    kk21 = data_set21.Tables(0).Rows.Count - 1
                    If kk21 >= 0 Then
                        data_row21 = data_set21.Tables(0).Rows(kk21)
                        mnumber = data_row21.Item("mnumber")
                        mname = data_row21.Item("mname") ' اسم القسم
                        ' Through update_record4, bill926 receives mname and bill941 receives
                        ' mnumber for this serial. Failures inside update_record4 show their own
                        ' message box, and the loop continues.
                        update_record4("bill9", mname, mnumber, serial)
                    End If
                End If
            Next
        Catch ex As Exception
            ' Only exceptions thrown by the loop itself reach this point, such as a failed Fill or
            ' a null cast. When one does, the rows after it are not processed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05 - A2396")
        End Try
    End Function
    ''' <summary>
    ''' Sets the fixed column bill8 to t1 in the rows of the given table where serial equals t2.
    ''' </summary>
    Sub update_record5(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL2 As String = "update " & table_name & " set  bill8 = @p1 where serial = @p2"
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        add_parameters(cmd, t1, t2)
        Try

            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2454")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets the fixed columns acount and mat8 to t1 and t2 where serial equals t3. Only the table
    ''' name is taken from the caller.
    ''' </summary>
    Sub update_record6(table_name As String, t1 As String, t2 As String, t3 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL2 As String = "update " & table_name & " set acount = @p1 , mat8 = @p2 where serial = @p3"
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        add_parameters(cmd, t1, t2, t3)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2455")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Used by fix_bill9. It sets bill910 to t1 and bill940 to t2 where serial equals t3.
    ''' </summary>
    Sub update_record(table_name As String, t1 As String, t2 As String, t3 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL2 As String = "update " & table_name & " set  bill910 = @p1, bill940 = @p2 where serial = @p3"
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        add_parameters(cmd, t1, t2, t3)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2397")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Used by fix_bill9 for the second lookup. It sets bill926 to t1 and bill941 to t2 where
    ''' serial equals t3.
    ''' </summary>
    Sub update_record4(table_name As String, t1 As String, t2 As String, t3 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL2 As String = "update " & table_name & " set  bill926 = @p1, bill941 = @p2 where serial = @p3"
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        add_parameters(cmd, t1, t2, t3)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2399")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets bill10 to t1 and bill11 to t2 where serial equals t3 in the given table.
    ''' </summary>
    Sub update_record17(table_name As String, t1 As String, t2 As String, t3 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL2 As String = "update " & table_name & " set  bill10 = @p1, bill11 = @p2 where serial = @p3"
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        add_parameters(cmd, t1, t2, t3)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2614")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Walks every row of bill, ordered by bnumber, and sets bill16 from that row's payway value,
    ''' keyed by the row's serial.
    ''' </summary>
    Sub fix_bill_1()
        Try
            Dim bill16 As String, serial As Integer
            ' The whole table is loaded before any update, so updating bill16 does not change the
            ' payway values being read.
            strSQL13 = "select * from bill order by bnumber"
            data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            Dim i As Integer
            For i = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ' A database null in serial or payway fails the assignment, and the outer Catch
                ' ends the loop for all remaining rows.
                serial = data_row13.Item("serial")
                bill16 = data_row13.Item("payway")
                ' Only the two exact payway strings are handled: one maps to "i6" and the other to
                ' "i5". Any other value, including an empty string, leaves bill16 unchanged.
                If bill16 = "نقدي" Then
                    update_record20("bill", "bill16", "i6", "serial", serial)
                ElseIf bill16 = "آجل" Then
                    update_record20("bill", "bill16", "i5", "serial", serial)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4332")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the table whose column t1 equals t2. No matching rows means nothing is
    ''' deleted, and no message is shown.
    ''' </summary>
    Sub delet_record101(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL2 As String = "delete from " & table_name & " where " & t1 & " = @p1 "
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        ' t2 is the only value and is bound to @p1. The column name t1 is part of the SQL text
        ' itself.
        add_parameters(cmd, t2)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4341")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same delete as delet_record101. It differs only in reporting failure under code A4622, which
    ''' lets the message show which caller's path failed.
    ''' </summary>
    Sub delet_caltevik_n(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL2 As String = "delete from " & table_name & " where " & t1 & " = @p1 "
        Dim cmd As New SqlClient.SqlCommand(strSQL2, oCmd.Connection)
        add_parameters(cmd, t2)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4622")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Module
