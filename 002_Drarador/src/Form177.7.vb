' Inserts one row into a named SQL Server table by building a positional INSERT statement with a
' fixed number of parameter placeholders: 34, 100 or 74, depending on the method called. Each
' method opens a fresh connection from CSUD and stores it on the form-level oCmd field. It then
' binds the supplied strings through add_parameters and runs the statement on a second command
' object that shares that connection. Failures are shown to the user in a message box rather than
' thrown, so callers always get control back without learning whether the row was written.
Imports System.Data.SqlClient
Partial Public Class Form177
    Inherits System.Windows.Forms.Form

    Public Sub Insert_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        'This function inserts records in to a table.
        oCmd = New SqlCommand
        ' oCmd is replaced on every call and only its Connection is used afterwards, because the
        ' statement itself runs on cmd. Code that reads oCmd after this method finds a command
        ' with no text, tied to a closed connection.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' No column list is given, so SQL Server matches the values to the table's columns by
        ' position. With table_name "tblA" the text becomes "insert into tblA values (
        ' @p1,...,@p34)", and tblA must take 34 values in that order. The table name is joined
        ' into the text because identifiers cannot be bound as parameters.
        Dim strSQL As String = "insert into " + table_name + " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30,@p31,@p32,@p33,@p34)"
        Dim cmd As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        ' The values are handed to add_parameters in the same order as the placeholders. A
        ' placeholder left without a matching parameter makes ExecuteNonQuery fail, and that
        ' failure lands in the Catch below.
        add_parameters(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34)

        ' Open sits inside the Try, so a bad connection string or an unreachable server is
        ' reported in the same message box as a failed insert.
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' The exception is swallowed here and the method returns normally. The caption code
            ' differs in each of the three insert methods, which shows which one raised the error.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5447")
        Finally
            ' Closing in Finally releases the connection whether the insert succeeded, failed, or
            ' the connection never opened, because Close on an unopened SqlConnection does
            ' nothing.
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub insert_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String)
        'This function inserts records in to a table.

        oCmd = New SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' The placeholders run from @p1 to @p100 with no gaps. Changing the value count means
        ' editing the signature, this list and the add_parameters call together, or the counts
        ' stop matching.
        Dim strSQL As String = "insert into " + table_name + " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30,@p31,@p32,@p33,@p34,@p35,@p36,@p37,@p38,@p39,@p40,@p41,@p42,@p43,@p44,@p45,@p46,@p47,@p48,@p49,@p50,@p51,@p52,@p53,@p54,@p55,@p56,@p57,@p58,@p59,@p60,@p61,@p62,@p63,@p64,@p65,@p66,@p67,@p68,@p69,@p70,@p71,@p72,@p73,@p74,@p75,@p76,@p77,@p78,@p79,@p80,@p81,@p82,@p83,@p84,@p85,@p86,@p87,@p88,@p89,@p90,@p91,@p92,@p93,@p94,@p95,@p96,@p97,@p98,@p99,@p100)"
        Dim cmd As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        add_parameters(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' This caption code lets a reported error be traced to the 100-value insert.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2556")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow for a 74-value row. Despite its general name, this method only suits a
    ''' table that accepts exactly 74 values.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        'This function inserts records in to a table.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' For example, in a table with 74 insertable columns, t1 fills the first column and t74
        ' the last. A table with any other count makes the statement fail, and the message box
        ' below appears instead.
        Dim strSQL As String = "insert into " + table_name + " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30,@p31,@p32,@p33,@p34,@p35,@p36,@p37,@p38,@p39,@p40,@p41,@p42,@p43,@p44,@p45,@p46,@p47,@p48,@p49,@p50,@p51,@p52,@p53,@p54,@p55,@p56,@p57,@p58,@p59,@p60,@p61,@p62,@p63,@p64,@p65,@p66,@p67,@p68,@p69,@p70,@p71,@p72,@p73,@p74)"
        Dim cmd As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        add_parameters(cmd, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' This caption code marks a failure from the 74-value insert.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2665")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
