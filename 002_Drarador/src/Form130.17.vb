' Inserts rows into SQL Server tables by building literal INSERT statements, and in mklfa adds the
' text typed in ComboBox19 to the mklfa table when it is missing, then reloads that list. Each
' insert_record routine takes a table name plus a fixed number of values. It wraps every value in
' single quotes and joins them into a VALUES list with no column list. It runs the statement on a
' new SqlConnection built from CSUD. The routines differ only in how many values they accept, in
' whether some values are Integers, and in the caption of the message box that reports a failure.
' Every routine assigns the shared oCmd field, so after any call it holds the command from the
' most recent insert. mklfa looks up the typed text, works out the next number and its zero-padded
' code, calls insert_record101 and repopulates ComboBox19 from the table.
Imports System.Data.SqlClient
Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one row of 33 values. No column list is given, so SQL Server matches values to
    ''' columns by position. table_name must therefore name a table with exactly 33 columns, in the
    ''' same order as t1 to t33. Any other column count makes the statement fail, and that error is
    ''' shown in a message box rather than thrown to the caller.
    ''' </summary>
    Public Sub insert_record1(ByVal table_name As String, _
                          ByVal t1 As String, _
                          ByVal t2 As String, _
                          ByVal t3 As String, _
                          ByVal t4 As String, _
                          ByVal t5 As String, _
                          ByVal t6 As String, _
                          ByVal t7 As String, _
                          ByVal t8 As String, _
                          ByVal t9 As String, _
                          ByVal t10 As String, _
                          ByVal t11 As String, _
                          ByVal t12 As String, _
                          ByVal t13 As String, _
                          ByVal t14 As String, _
                          ByVal t15 As String, _
                          ByVal t16 As String, _
                          ByVal t17 As String, _
                          ByVal t18 As String, _
                          ByVal t19 As String, _
                          ByVal t20 As String, _
                          ByVal t21 As String, _
                          ByVal t22 As String, _
                          ByVal t23 As String, _
                          ByVal t24 As String, _
                          ByVal t25 As String, _
                          ByVal t26 As String, _
                          ByVal t27 As String, _
                          ByVal t28 As String, _
                          ByVal t29 As String, _
                          ByVal t30 As String, _
                          ByVal t31 As String, _
                          ByVal t32 As String, _
                          ByVal t33 As String)
        ' oCmd only serves as a holder for the connection. The statement itself runs through cmd,
        ' which is bound to that same connection object two lines below.
        oCmd = New SqlCommand
        Dim sSQL As String
        oCmd.Connection = New SqlConnection(CSUD)
        ' Each value is placed between single quotes, so every column receives a string literal
        ' that SQL Server converts to the column's type. A Nothing argument concatenates as an
        ' empty string and arrives as ''. Example with a two-value table T and values a and b:
        ' insert into T values ( 'a','b').
        sSQL = "insert into " + table_name + " values ( '" + t1 + "','" + t2 + "','" + t3 + "','" + t4 + "','" + t5 + "','" + t6 + "','" + t7 + "','" + t8 + "','" + t9 + "','" + t10 + "','" + t11 + "','" + t12 + "','" + t13 + "','" + t14 + "','" + t15 + "','" + t16 + "','" + t17 + "','" + t18 + "','" + t19 + "','" + t20 + "','" + t21 + "','" + t22 + "','" + t23 + "','" + t24 + "','" + t25 + "','" + t26 + "','" + t27 + "','" + t28 + "','" + t29 + "','" + t30 + "','" + t31 + "','" + t32 + "','" + t33 + "')"
        ' cmd shares oCmd.Connection, so opening and closing that connection in the Try block
        ' controls the connection this command uses.
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        Try
            ' Opening inside the Try means a bad connection string or an unreachable server is
            ' caught by the same handler as a failed insert.
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is reported in a message box and swallowed. The caller continues with no
            ' return value or exception to tell it the row was not written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2558")
        Finally
            ' Finally closes the connection on both the success path and the error path. Close may
            ' be called on a connection whose Open failed without raising a second error.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as insert_record1, for a table with exactly 26 columns in parameter order. Its
    ''' message box caption is its own, so a reported error can be traced to this routine.
    ''' </summary>
    Public Sub insert_record2(ByVal table_name As String, _
                         ByVal t1 As String, _
                         ByVal t2 As String, _
                         ByVal t3 As String, _
                         ByVal t4 As String, _
                         ByVal t5 As String, _
                         ByVal t6 As String, _
                         ByVal t7 As String, _
                         ByVal t8 As String, _
                         ByVal t9 As String, _
                         ByVal t10 As String, _
                         ByVal t11 As String, _
                         ByVal t12 As String, _
                         ByVal t13 As String, _
                         ByVal t14 As String, _
                         ByVal t15 As String, _
                         ByVal t16 As String, _
                         ByVal t17 As String, _
                         ByVal t18 As String, _
                         ByVal t19 As String, _
                         ByVal t20 As String, _
                         ByVal t21 As String, _
                         ByVal t22 As String, _
                         ByVal t23 As String, _
                         ByVal t24 As String, _
                         ByVal t25 As String, _
                         ByVal t26 As String)
        oCmd = New SqlCommand
        Dim sSQL As String
        oCmd.Connection = New SqlConnection(CSUD)
        ' Twenty-six quoted values are joined by ',' with no trailing separator. If the table's
        ' column count is not 26, SQL Server rejects the statement and the message box below
        ' appears.
        sSQL = "insert into " + table_name + " values ( '" + t1 + "','" + t2 + "','" + t3 + "','" + t4 + "','" + t5 + "','" + t6 + "','" + t7 + "','" + t8 + "','" + t9 + "','" + t10 + "','" + t11 + "','" + t12 + "','" + t13 + "','" + t14 + "','" + t15 + "','" + t16 + "','" + t17 + "','" + t18 + "','" + t19 + "','" + t20 + "','" + t21 + "','" + t22 + "','" + t23 + "','" + t24 + "','" + t25 + "','" + t26 + "')"
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2559")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Seven-value form of the same insert. It works only for a table with exactly seven columns,
    ''' taken in the order t1 to t7.
    ''' </summary>
    Public Sub insert_record22(ByVal table_name As String, _
                       ByVal t1 As String, _
                       ByVal t2 As String, _
                       ByVal t3 As String, _
                       ByVal t4 As String, _
                       ByVal t5 As String, _
                       ByVal t6 As String, _
                       ByVal t7 As String)
        oCmd = New SqlCommand
        Dim sSQL As String
        oCmd.Connection = New SqlConnection(CSUD)
        ' Example: table_name X with t1 to t7 set to 1 through 7 produces insert into X values (
        ' '1','2','3','4','5','6','7').
        sSQL = "insert into " + table_name + " values ( '" + t1 + "','" + t2 + "','" + t3 + "','" + t4 + "','" + t5 + "','" + t6 + "','" + t7 + "')"
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A3160")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Thirty-four-value form. Apart from the count and the message caption, it behaves like
    ''' insert_record1, including showing and swallowing any error.
    ''' </summary>
    Public Sub insert_record9(ByVal table_name As String, _
                          ByVal t1 As String, _
                          ByVal t2 As String, _
                          ByVal t3 As String, _
                          ByVal t4 As String, _
                          ByVal t5 As String, _
                          ByVal t6 As String, _
                          ByVal t7 As String, _
                          ByVal t8 As String, _
                          ByVal t9 As String, _
                          ByVal t10 As String, _
                          ByVal t11 As String, _
                          ByVal t12 As String, _
                          ByVal t13 As String, _
                          ByVal t14 As String, _
                          ByVal t15 As String, _
                          ByVal t16 As String, _
                          ByVal t17 As String, _
                          ByVal t18 As String, _
                          ByVal t19 As String, _
                          ByVal t20 As String, _
                          ByVal t21 As String, _
                          ByVal t22 As String, _
                          ByVal t23 As String, _
                          ByVal t24 As String, _
                          ByVal t25 As String, _
                          ByVal t26 As String, _
                          ByVal t27 As String, _
                          ByVal t28 As String, _
                          ByVal t29 As String, _
                          ByVal t30 As String, _
                          ByVal t31 As String, _
                          ByVal t32 As String, _
                          ByVal t33 As String, _
                          ByVal t34 As String)
        oCmd = New SqlCommand
        Dim sSQL As String
        oCmd.Connection = New SqlConnection(CSUD)
        ' Values keep parameter order, so t34 lands in the table's 34th column.
        sSQL = "insert into " + table_name + " values ( '" + t1 + "','" + t2 + "','" + t3 + "','" + t4 + "','" + t5 + "','" + t6 + "','" + t7 + "','" + t8 + "','" + t9 + "','" + t10 + "','" + t11 + "','" + t12 + "','" + t13 + "','" + t14 + "','" + t15 + "','" + t16 + "','" + t17 + "','" + t18 + "','" + t19 + "','" + t20 + "','" + t21 + "','" + t22 + "','" + t23 + "','" + t24 + "','" + t25 + "','" + t26 + "','" + t27 + "','" + t28 + "','" + t29 + "','" + t30 + "','" + t31 + "','" + t32 + "','" + t33 + "','" + t34 + "')"
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2560")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Seventy-four-value form of the same positional, all-quoted insert, for a table with exactly
    ''' 74 columns.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, _
                 ByVal t1 As String, _
                 ByVal t2 As String, _
                 ByVal t3 As String, _
                 ByVal t4 As String, _
                 ByVal t5 As String, _
                 ByVal t6 As String, _
                 ByVal t7 As String, _
                 ByVal t8 As String, _
                 ByVal t9 As String, _
                 ByVal t10 As String, _
                 ByVal t11 As String, _
                 ByVal t12 As String, _
                 ByVal t13 As String, _
                 ByVal t14 As String, _
                 ByVal t15 As String, _
                 ByVal t16 As String, _
                 ByVal t17 As String, _
                 ByVal t18 As String, _
                 ByVal t19 As String, _
                 ByVal t20 As String, _
                 ByVal t21 As String, _
                 ByVal t22 As String, _
                 ByVal t23 As String, _
                 ByVal t24 As String, _
                 ByVal t25 As String, _
                 ByVal t26 As String, _
                 ByVal t27 As String, _
                 ByVal t28 As String, _
                 ByVal t29 As String, _
                 ByVal t30 As String, _
                 ByVal t31 As String, _
                 ByVal t32 As String, _
                 ByVal t33 As String, _
                 ByVal t34 As String, _
                 ByVal t35 As String, _
                 ByVal t36 As String, _
                 ByVal t37 As String, _
                 ByVal t38 As String, _
                 ByVal t39 As String, _
                 ByVal t40 As String, _
                 ByVal t41 As String, _
                 ByVal t42 As String, _
                 ByVal t43 As String, _
                 ByVal t44 As String, _
                 ByVal t45 As String, _
                 ByVal t46 As String, _
                 ByVal t47 As String, _
                 ByVal t48 As String, _
                 ByVal t49 As String, _
                 ByVal t50 As String, _
                 ByVal t51 As String, _
                 ByVal t52 As String, _
                 ByVal t53 As String, _
                 ByVal t54 As String, _
                 ByVal t55 As String, _
                 ByVal t56 As String, _
                 ByVal t57 As String, _
                 ByVal t58 As String, _
                 ByVal t59 As String, _
                 ByVal t60 As String, _
                 ByVal t61 As String, _
                 ByVal t62 As String, _
                 ByVal t63 As String, _
                 ByVal t64 As String, _
                 ByVal t65 As String, _
                 ByVal t66 As String, _
                 ByVal t67 As String, _
                 ByVal t68 As String, _
                 ByVal t69 As String, _
                 ByVal t70 As String, _
                 ByVal t71 As String, _
                 ByVal t72 As String, _
                 ByVal t73 As String, _
                 ByVal t74 As String)
        oCmd = New SqlCommand
        Dim sSQL As String
        oCmd.Connection = New SqlConnection(CSUD)
        ' Values are inserted exactly as passed, with no change by this routine. An apostrophe
        ' inside a value therefore ends its quoted literal early unless the caller has already
        ' doubled it, as mklfa does with rr.Replace.
        sSQL = "insert into " + table_name + " values ( '" + t1 + "','" + t2 + "','" + t3 + "','" + t4 + "','" + t5 + "','" + t6 + "','" + t7 + "','" + t8 + "','" + t9 + "','" + t10 + "','" + t11 + "','" + t12 + "','" + t13 + "','" + t14 + "','" + t15 + "','" + t16 + "','" + t17 + "','" + t18 + "','" + t19 + "','" + t20 + "','" + t21 + "','" + t22 + "','" + t23 + "','" + t24 + "','" + t25 + "','" + t26 + "','" + t27 + "','" + t28 + "','" + t29 + "','" + t30 + "','" + t31 + "','" + t32 + "','" + t33 + "','" + t34 + "','" + t35 + "','" + t36 + "','" + t37 + "','" + t38 + "','" + t39 + "','" + t40 + "','" + t41 + "','" + t42 + "','" + t43 + "','" + t44 + "','" + t45 + "','" + t46 + "','" + t47 + "','" + t48 + "','" + t49 + "','" + t50 + "','" + t51 + "','" + t52 + "','" + t53 + "','" + t54 + "','" + t55 + "','" + t56 + "','" + t57 + "','" + t58 + "','" + t59 + "','" + t60 + "','" + t61 + "','" + t62 + "','" + t63 + "','" + t64 + "','" + t65 + "','" + t66 + "','" + t67 + "','" + t68 + "','" + t69 + "','" + t70 + "','" + t71 + "','" + t72 + "','" + t73 + "','" + t74 + "')"
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2665")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' One-hundred-twenty-eight-value form. It follows the same sequence: new connection, one
    ''' INSERT, then message box on error and close in Finally.
    ''' </summary>
    Public Sub insert_record11(ByVal table_name As String, _
              ByVal t1 As String, _
              ByVal t2 As String, _
              ByVal t3 As String, _
              ByVal t4 As String, _
              ByVal t5 As String, _
              ByVal t6 As String, _
              ByVal t7 As String, _
              ByVal t8 As String, _
              ByVal t9 As String, _
              ByVal t10 As String, _
              ByVal t11 As String, _
              ByVal t12 As String, _
              ByVal t13 As String, _
              ByVal t14 As String, _
              ByVal t15 As String, _
              ByVal t16 As String, _
              ByVal t17 As String, _
              ByVal t18 As String, _
              ByVal t19 As String, _
              ByVal t20 As String, _
              ByVal t21 As String, _
              ByVal t22 As String, _
              ByVal t23 As String, _
              ByVal t24 As String, _
              ByVal t25 As String, _
              ByVal t26 As String, _
              ByVal t27 As String, _
              ByVal t28 As String, _
              ByVal t29 As String, _
              ByVal t30 As String, _
              ByVal t31 As String, _
              ByVal t32 As String, _
              ByVal t33 As String, _
              ByVal t34 As String, _
              ByVal t35 As String, _
              ByVal t36 As String, _
              ByVal t37 As String, _
              ByVal t38 As String, _
              ByVal t39 As String, _
              ByVal t40 As String, _
              ByVal t41 As String, _
              ByVal t42 As String, _
              ByVal t43 As String, _
              ByVal t44 As String, _
              ByVal t45 As String, _
              ByVal t46 As String, _
              ByVal t47 As String, _
              ByVal t48 As String, _
              ByVal t49 As String, _
              ByVal t50 As String, _
              ByVal t51 As String, _
              ByVal t52 As String, _
              ByVal t53 As String, _
              ByVal t54 As String, _
              ByVal t55 As String, _
              ByVal t56 As String, _
              ByVal t57 As String, _
              ByVal t58 As String, _
              ByVal t59 As String, _
              ByVal t60 As String, _
              ByVal t61 As String, _
              ByVal t62 As String, _
              ByVal t63 As String, _
              ByVal t64 As String, _
              ByVal t65 As String, _
              ByVal t66 As String, _
              ByVal t67 As String, _
              ByVal t68 As String, _
              ByVal t69 As String, _
              ByVal t70 As String, _
              ByVal t71 As String, _
              ByVal t72 As String, _
              ByVal t73 As String, _
              ByVal t74 As String, _
              ByVal t75 As String, _
              ByVal t76 As String, _
              ByVal t77 As String, _
              ByVal t78 As String, _
              ByVal t79 As String, _
              ByVal t80 As String, _
              ByVal t81 As String, _
              ByVal t82 As String, _
              ByVal t83 As String, _
              ByVal t84 As String, _
              ByVal t85 As String, _
              ByVal t86 As String, _
              ByVal t87 As String, _
              ByVal t88 As String, _
              ByVal t89 As String, _
              ByVal t90 As String, _
              ByVal t91 As String, _
              ByVal t92 As String, _
              ByVal t93 As String, _
              ByVal t94 As String, _
              ByVal t95 As String, _
              ByVal t96 As String, _
              ByVal t97 As String, _
              ByVal t98 As String, _
              ByVal t99 As String, _
              ByVal t100 As String, _
              ByVal t101 As String, _
              ByVal t102 As String, _
              ByVal t103 As String, _
              ByVal t104 As String, _
              ByVal t105 As String, _
              ByVal t106 As String, _
              ByVal t107 As String, _
              ByVal t108 As String, _
              ByVal t109 As String, _
              ByVal t110 As String, _
              ByVal t111 As String, _
              ByVal t112 As String, _
              ByVal t113 As String, _
              ByVal t114 As String, _
              ByVal t115 As String, _
              ByVal t116 As String, _
              ByVal t117 As String, _
              ByVal t118 As String, _
              ByVal t119 As String, _
              ByVal t120 As String, _
              ByVal t121 As String, _
              ByVal t122 As String, _
              ByVal t123 As String, _
              ByVal t124 As String, _
              ByVal t125 As String, _
              ByVal t126 As String, _
              ByVal t127 As String, _
              ByVal t128 As String)
        ' Each call replaces the shared oCmd, so code elsewhere that reads oCmd sees the command
        ' created here.
        oCmd = New SqlCommand
        Dim sSQL As String
        oCmd.Connection = New SqlConnection(CSUD)
        sSQL = "insert into " + table_name + " values ( '" + t1 + "','" + t2 + "','" + t3 + "','" + t4 + "','" + t5 + "','" + t6 + "','" + t7 + "','" + t8 + "','" + t9 + "','" + t10 + "','" + t11 + "','" + t12 + "','" + t13 + "','" + t14 + "','" + t15 + "','" + t16 + "','" + t17 + "','" + t18 + "','" + t19 + "','" + t20 + "','" + t21 + "','" + t22 + "','" + t23 + "','" + t24 + "','" + t25 + "','" + t26 + "','" + t27 + "','" + t28 + "','" + t29 + "','" + t30 + "','" + t31 + "','" + t32 + "','" + t33 + "','" + t34 + "','" + t35 + "','" + t36 + "','" + t37 + "','" + t38 + "','" + t39 + "','" + t40 + "','" + t41 + "','" + t42 + "','" + t43 + "','" + t44 + "','" + t45 + "','" + t46 + "','" + t47 + "','" + t48 + "','" + t49 + "','" + t50 + "','" + t51 + "','" + t52 + "','" + t53 + "','" + t54 + "','" + t55 + "','" + t56 + "','" + t57 + "','" + t58 + "','" + t59 + "','" + t60 + "','" + t61 + "','" + t62 + "','" + t63 + "','" + t64 + "','" + t65 + "','" + t66 + "','" + t67 + "','" + t68 + "','" + t69 + "','" + t70 + "','" + t71 + "','" + t72 + "','" + t73 + "','" + t74 + "','" + t75 + "','" + t76 + "','" + t77 + "','" + t78 + "','" + t79 + "','" + t80 + "','" + t81 + "','" + t82 + "','" + t83 + "','" + t84 + "','" + t85 + "','" + t86 + "','" + t87 + "','" + t88 + "','" + t89 + "','" + t90 + "','" + t91 + "','" + t92 + "','" + t93 + "','" + t94 + "','" + t95 + "','" + t96 + "','" + t97 + "','" + t98 + "','" + t99 + "','" + t100 + "','" + t101 + "','" + t102 + "','" + t103 + "','" + t104 + "','" + t105 + "','" + t106 + "','" + t107 + "','" + t108 + "','" + t109 + "','" + t110 + "','" + t111 + "','" + t112 + "','" + t113 + "','" + t114 + "','" + t115 + "','" + t116 + "','" + t117 + "','" + t118 + "','" + t119 + "','" + t120 + "','" + t121 + "','" + t122 + "','" + t123 + "','" + t124 + "','" + t125 + "','" + t126 + "','" + t127 + "','" + t128 + "')"
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2556")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' One-hundred-value form of the same insert, with its own message box caption.
    ''' </summary>
    Public Sub insert_record141(ByVal table_name As String, _
         ByVal t1 As String, _
         ByVal t2 As String, _
         ByVal t3 As String, _
         ByVal t4 As String, _
         ByVal t5 As String, _
         ByVal t6 As String, _
         ByVal t7 As String, _
         ByVal t8 As String, _
         ByVal t9 As String, _
         ByVal t10 As String, _
         ByVal t11 As String, _
         ByVal t12 As String, _
         ByVal t13 As String, _
         ByVal t14 As String, _
         ByVal t15 As String, _
         ByVal t16 As String, _
         ByVal t17 As String, _
         ByVal t18 As String, _
         ByVal t19 As String, _
         ByVal t20 As String, _
         ByVal t21 As String, _
         ByVal t22 As String, _
         ByVal t23 As String, _
         ByVal t24 As String, _
         ByVal t25 As String, _
         ByVal t26 As String, _
         ByVal t27 As String, _
         ByVal t28 As String, _
         ByVal t29 As String, _
         ByVal t30 As String, _
         ByVal t31 As String, _
         ByVal t32 As String, _
         ByVal t33 As String, _
         ByVal t34 As String, _
         ByVal t35 As String, _
         ByVal t36 As String, _
         ByVal t37 As String, _
         ByVal t38 As String, _
         ByVal t39 As String, _
         ByVal t40 As String, _
         ByVal t41 As String, _
         ByVal t42 As String, _
         ByVal t43 As String, _
         ByVal t44 As String, _
         ByVal t45 As String, _
         ByVal t46 As String, _
         ByVal t47 As String, _
         ByVal t48 As String, _
         ByVal t49 As String, _
         ByVal t50 As String, _
         ByVal t51 As String, _
         ByVal t52 As String, _
         ByVal t53 As String, _
         ByVal t54 As String, _
         ByVal t55 As String, _
         ByVal t56 As String, _
         ByVal t57 As String, _
         ByVal t58 As String, _
         ByVal t59 As String, _
         ByVal t60 As String, _
         ByVal t61 As String, _
         ByVal t62 As String, _
         ByVal t63 As String, _
         ByVal t64 As String, _
         ByVal t65 As String, _
         ByVal t66 As String, _
         ByVal t67 As String, _
         ByVal t68 As String, _
         ByVal t69 As String, _
         ByVal t70 As String, _
         ByVal t71 As String, _
         ByVal t72 As String, _
         ByVal t73 As String, _
         ByVal t74 As String, _
         ByVal t75 As String, _
         ByVal t76 As String, _
         ByVal t77 As String, _
         ByVal t78 As String, _
         ByVal t79 As String, _
         ByVal t80 As String, _
         ByVal t81 As String, _
         ByVal t82 As String, _
         ByVal t83 As String, _
         ByVal t84 As String, _
         ByVal t85 As String, _
         ByVal t86 As String, _
         ByVal t87 As String, _
         ByVal t88 As String, _
         ByVal t89 As String, _
         ByVal t90 As String, _
         ByVal t91 As String, _
         ByVal t92 As String, _
         ByVal t93 As String, _
         ByVal t94 As String, _
         ByVal t95 As String, _
         ByVal t96 As String, _
         ByVal t97 As String, _
         ByVal t98 As String, _
         ByVal t99 As String, _
         ByVal t100 As String)
        oCmd = New SqlCommand
        Dim sSQL As String
        oCmd.Connection = New SqlConnection(CSUD)
        ' The table named by table_name must have exactly 100 columns, and t1 to t100 fill them in
        ' order.
        sSQL = "insert into " + table_name + " values ( '" + t1 + "','" + t2 + "','" + t3 + "','" + t4 + "','" + t5 + "','" + t6 + "','" + t7 + "','" + t8 + "','" + t9 + "','" + t10 + "','" + t11 + "','" + t12 + "','" + t13 + "','" + t14 + "','" + t15 + "','" + t16 + "','" + t17 + "','" + t18 + "','" + t19 + "','" + t20 + "','" + t21 + "','" + t22 + "','" + t23 + "','" + t24 + "','" + t25 + "','" + t26 + "','" + t27 + "','" + t28 + "','" + t29 + "','" + t30 + "','" + t31 + "','" + t32 + "','" + t33 + "','" + t34 + "','" + t35 + "','" + t36 + "','" + t37 + "','" + t38 + "','" + t39 + "','" + t40 + "','" + t41 + "','" + t42 + "','" + t43 + "','" + t44 + "','" + t45 + "','" + t46 + "','" + t47 + "','" + t48 + "','" + t49 + "','" + t50 + "','" + t51 + "','" + t52 + "','" + t53 + "','" + t54 + "','" + t55 + "','" + t56 + "','" + t57 + "','" + t58 + "','" + t59 + "','" + t60 + "','" + t61 + "','" + t62 + "','" + t63 + "','" + t64 + "','" + t65 + "','" + t66 + "','" + t67 + "','" + t68 + "','" + t69 + "','" + t70 + "','" + t71 + "','" + t72 + "','" + t73 + "','" + t74 + "','" + t75 + "','" + t76 + "','" + t77 + "','" + t78 + "','" + t79 + "','" + t80 + "','" + t81 + "','" + t82 + "','" + t83 + "','" + t84 + "','" + t85 + "','" + t86 + "','" + t87 + "','" + t88 + "','" + t89 + "','" + t90 + "','" + t91 + "','" + t92 + "','" + t93 + "','" + t94 + "','" + t95 + "','" + t96 + "','" + t97 + "','" + t98 + "','" + t99 + "','" + t100 + "')"
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A3183")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Adds the trimmed text of ComboBox19 to mklfa when no row with mklfa8 equal to 1 already has
    ''' that mklfa2, then rebuilds the combo list. Blank text returns at once. An existing match
    ''' leaves everything unchanged, including the list. The new row's number is one more than the
    ''' mklfa1 of the last row in a sorted query, and its code is that number padded to at least
    ''' three digits.
    ''' </summary>
    Public Sub mklfa()
        Try
            Dim rr, xd, sss As String
            ' Trimming first means surrounding spaces neither count as text nor create a separate
            ' entry. The trimmed value is both the one searched for and the one stored.
            rr = ComboBox19.Text.Trim()
            If rr = "" Then
                Exit Sub
            End If
            ' The lookup passes the text as a parameter, so it is compared as typed, with no quote
            ' doubling. Only rows with mklfa8 equal to 1 count as a match.
            query20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", rr)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            ' Rows.Count - 1 is the last row index, so kk20 is -1 when nothing matches. That is
            ' the only case that goes on to insert.
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then
                ' Rows with mklfa3 equal to '1' are sorted by the length of mklfa4 and then by its
                ' text, so strings of digits come out in numeric order. For example, '010' follows
                ' '009', and '1000' follows '999' because it is longer; plain text order would put
                ' '1000' before '999'.
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by len(mklfa4), mklfa4"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    ' The last row after that sort carries the highest mklfa4. Its mklfa1 plus one
                    ' becomes the new number, held as text in xd.
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    xd = data_row1("mklfa1") + 1
                Else
                    ' With no qualifying rows, numbering starts at 1, which gives the code '001'.
                    xd = 1
                End If
                ' xd is a String, so these comparisons convert it to a number. Example: xd 7 gives
                ' '007', xd 42 gives '042', and xd 150 stays '150'. Numbers above 999 keep all
                ' their digits and are not cut to three.
                If xd <= 9 Then
                    sss = "00" & xd
                ElseIf xd <= 99 Then
                    sss = "0" & xd
                Else
                    sss = xd
                End If
                ' Apostrophes are doubled because insert_record101 places this value inside single
                ' quotes. Lab's Kit becomes Lab''s Kit in the statement and is stored as Lab's
                ' Kit.
                Dim rrSql As String = rr.Replace("'", "''")
                ' Arguments map by position. xd is t1, converted to Integer, so it must be
                ' numeric. The doubled text is t2, 1 is t3, the padded code is t4, 0 is t5, and t7
                ' and t8 are both 1. t12 joins number and text twice, so xd 5 with Kit gives '5
                ' Kit Kit'. The target table must have exactly 20 columns.
                insert_record101("mklfa", xd, rrSql, 1, sss, 0, "", 1, 1, "", "", "", xd & " " & rrSql & " " & rrSql, "", "", "", "", "", "", "", "")
                ' The list is reloaded whether or not the insert succeeded, because
                ' insert_record101 reports its own errors without throwing. Entries come back
                ' sorted by mklfa2.
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ' Clearing first keeps items from piling up as duplicates across repeated calls.
                ComboBox19.Items.Clear()
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    ' One blank item is added ahead of the first row, giving the user an empty
                    ' choice. If the query returns no rows, the loop body never runs and the list
                    ' stays empty with no blank item.
                    If i = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20("mklfa2"))
                Next
            End If
        Catch ex As Exception
            ' Catches errors from the lookup, the number arithmetic, the Integer conversion of xd
            ' and the reload. Errors from the insert itself are handled inside insert_record101
            ' and never reach here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2441")
        End Try
    End Sub
    ''' <summary>
    ''' Twenty-value insert whose first and third values are Integers. CStr turns them into digits
    ''' that are then quoted like the rest, so 5 reaches the table as '5'. A caller passing a String
    ''' for t1 or t3 depends on implicit conversion at the call, which throws there if the text
    ''' cannot become an Integer.
    ''' </summary>
    Public Sub insert_record101(ByVal table_name As String, _
             ByVal t1 As Integer, _
             ByVal t2 As String, _
             ByVal t3 As Integer, _
             ByVal t4 As String, _
             ByVal t5 As String, _
             ByVal t6 As String, _
             ByVal t7 As String, _
             ByVal t8 As String, _
             ByVal t9 As String, _
             ByVal t10 As String, _
             ByVal t11 As String, _
             ByVal t12 As String, _
             ByVal t13 As String, _
             ByVal t14 As String, _
             ByVal t15 As String, _
             ByVal t16 As String, _
             ByVal t17 As String, _
             ByVal t18 As String, _
             ByVal t19 As String, _
             ByVal t20 As String)
        oCmd = New SqlCommand
        Dim sSQL As String
        oCmd.Connection = New SqlConnection(CSUD)
        ' For an Integer, CStr yields plain digits with an optional minus sign, so 42 appears as
        ' '42' and -3 as '-3' in the statement.
        sSQL = "insert into " + table_name + " values ( '" + CStr(t1) + "','" + t2 + "','" + CStr(t3) + "','" + t4 + "','" + t5 + "','" + t6 + "','" + t7 + "','" + t8 + "','" + t9 + "','" + t10 + "','" + t11 + "','" + t12 + "','" + t13 + "','" + t14 + "','" + t15 + "','" + t16 + "','" + t17 + "','" + t18 + "','" + t19 + "','" + t20 + "')"
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The failure is shown with this routine's own caption and not rethrown, so mklfa goes
            ' on to reload ComboBox19 after a failed insert.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2442")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Six-value form with the same Integer handling of t1 and t3 as insert_record101. It works
    ''' only for a table with exactly six columns.
    ''' </summary>
    Public Sub insert_record111(ByVal table_name As String, _
             ByVal t1 As Integer, _
             ByVal t2 As String, _
             ByVal t3 As Integer, _
             ByVal t4 As String, _
             ByVal t5 As String, _
             ByVal t6 As String)
        oCmd = New SqlCommand
        Dim sSQL As String
        oCmd.Connection = New SqlConnection(CSUD)
        ' Example: table X with 3, Kit, 1, 003, a and b produces insert into X values (
        ' '3','Kit','1','003','a','b'). The padded string keeps its leading zeros, while the
        ' Integers are written in their shortest form.
        sSQL = "insert into " + table_name + " values ( '" + CStr(t1) + "','" + t2 + "','" + CStr(t3) + "','" + t4 + "','" + t5 + "','" + t6 + "')"
        Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2568")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
