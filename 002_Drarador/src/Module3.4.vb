' Inserts one row into a SQL Server table whose name the caller supplies, with every value sent as
' a positional parameter. Each insert_record sub packs its fixed argument list into an object
' array in argument order. BuildInsertCommand turns that array into an "insert into <table> values
' (@p1, ...)" command bound to a new connection built from CSUD. The sub keeps that connection in
' a new SqlCommand stored in the module-level oCmd, opens it, runs the built command and closes it
' again. Failures are shown in a message box and not raised, so the caller cannot tell from the
' call whether the row was written.
Imports System.Data.SqlClient
Partial Module Module3

    Private Function BuildInsertCommand(ByVal table_name As String, ByVal connection As SqlConnection, ByVal values() As Object) As SqlCommand
        ' Index i of names holds the parameter name for values(i). The names are 1-based while the
        ' arrays are 0-based, hence the i + 1 below.
        Dim names(values.Length - 1) As String
        Dim cmd As New SqlCommand()
        cmd.Connection = connection
        For i As Integer = 0 To values.Length - 1
            names(i) = "@p" & (i + 1)
            ' Decimal values are bound as they are. CStr turns every other argument into text, so
            ' Integer values are bound as strings and the server converts them to the column types.
            ' A Nothing string becomes "" here, so a null argument is stored as an empty string,
            ' never as NULL.
            cmd.Parameters.AddWithValue(names(i), If(TypeOf values(i) Is Decimal, values(i), If(CStr(values(i)), "")))
        Next
        ' table_name goes into the SQL text as it is because SQL Server parameters can stand only
        ' for values, not for object names. The caller must therefore pass a name that is valid at
        ' this position in the statement.
        cmd.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        Return cmd
    End Function

    Sub insert_record02(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As Decimal, ByVal t5 As Decimal, ByVal t6 As Decimal, ByVal t7 As Decimal, ByVal t8 As Decimal, ByVal t9 As Decimal, ByVal t10 As Decimal, ByVal t11 As Decimal, ByVal t12 As Decimal, ByVal t13 As Decimal, ByVal t14 As Decimal, ByVal t15 As Decimal, ByVal t16 As Decimal, ByVal t17 As Decimal, ByVal t18 As Decimal, ByVal t19 As Decimal, ByVal t20 As Decimal, ByVal t21 As Decimal, ByVal t22 As Integer, ByVal t23 As Decimal, ByVal t24 As Decimal, ByVal t25 As Decimal, ByVal t26 As String, ByVal t27 As Decimal, ByVal t28 As Decimal, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As Decimal, ByVal t33 As Decimal, ByVal t34 As String, ByVal t35 As String, ByVal t36 As Decimal, ByVal t37 As Integer, ByVal t38 As Decimal, ByVal t39 As Decimal, ByVal t40 As Decimal, ByVal t41 As String, ByVal t42 As Decimal, ByVal t43 As String, ByVal t44 As String, ByVal t45 As Integer, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As Integer, ByVal t53 As String, ByVal t54 As Integer, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        ' oCmd is replaced on each call and only carries the connection. After the call it still
        ' refers to this command and its closed connection; the insert itself runs through oCmd2.
        oCmd = New SqlCommand
        ' A new connection is made for every insert. Because it is constructed outside the Try, a
        ' malformed connection string throws to the caller instead of reaching the message box.
        oCmd.Connection = New SqlConnection(CSUD)

        ' The array order fixes the @p numbering and so the column each value lands in: t1 goes to
        ' the first column and t74 to the 74th. The Integer arguments t22, t37, t45, t52 and t54
        ' are bound as text, as BuildInsertCommand explains.
        Dim oCmd2 As SqlCommand = BuildInsertCommand(table_name, oCmd.Connection, New Object() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74})
        Try
            ' oCmd2 was built with this same connection object, so opening it through oCmd is what
            ' lets oCmd2 execute.
            oCmd.Connection.Open()
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception ends here after its message is shown. The caption is the only sign of
            ' which routine failed, and execution returns normally to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Err.111")
        Finally
            ' Close runs whether Open succeeded or not. Closing a SqlConnection that never opened
            ' does nothing, so this step cannot add a second error.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes a five-column row of strings. A Nothing argument is stored as an empty string, not
    ''' NULL.
    ''' </summary>
    Sub insert_record03(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' t1 to t5 become @p1 to @p5 in that order.
        Dim oCmd2 As SqlCommand = BuildInsertCommand(table_name, oCmd.Connection, New Object() {t1, t2, t3, t4, t5})
        Try
            oCmd.Connection.Open()
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Err.111")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Takes 57 values whose types match the first 57 of insert_record02 except t54, which is
    ''' String here. t57 is an Integer bound as text. The body matches insert_record417 and
    ''' insert_record419, so the three differ only in the table name the caller passes.
    ''' </summary>
    Sub insert_record416(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As Decimal, ByVal t5 As Decimal, ByVal t6 As Decimal, ByVal t7 As Decimal, ByVal t8 As Decimal, ByVal t9 As Decimal, ByVal t10 As Decimal, ByVal t11 As Decimal, ByVal t12 As Decimal, ByVal t13 As Decimal, ByVal t14 As Decimal, ByVal t15 As Decimal, ByVal t16 As Decimal, ByVal t17 As Decimal, ByVal t18 As Decimal, ByVal t19 As Decimal, ByVal t20 As Decimal, ByVal t21 As Decimal, ByVal t22 As Integer, ByVal t23 As Decimal, ByVal t24 As Decimal, ByVal t25 As Decimal, ByVal t26 As String, ByVal t27 As Decimal, ByVal t28 As Decimal, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As Decimal, ByVal t33 As Decimal, ByVal t34 As String, ByVal t35 As String, ByVal t36 As Decimal, ByVal t37 As Integer, ByVal t38 As Decimal, ByVal t39 As Decimal, ByVal t40 As Decimal, ByVal t41 As String, ByVal t42 As Decimal, ByVal t43 As String, ByVal t44 As String, ByVal t45 As Integer, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As Integer, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As Integer)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' Same positional rule as the other subs: tN fills the Nth column, so the target table
        ' must have exactly 57 columns.
        Dim oCmd2 As SqlCommand = BuildInsertCommand(table_name, oCmd.Connection, New Object() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57})
        Try
            oCmd.Connection.Open()
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' On failure the caption differs from the one insert_record02 and insert_record03
            ' show, which lets a user tell these routines apart from those two.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Its parameter list and body are the same as insert_record416's: 57 values in the same types
    ''' and order, sent the same way.
    ''' </summary>
    Sub insert_record417(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As Decimal, ByVal t5 As Decimal, ByVal t6 As Decimal, ByVal t7 As Decimal, ByVal t8 As Decimal, ByVal t9 As Decimal, ByVal t10 As Decimal, ByVal t11 As Decimal, ByVal t12 As Decimal, ByVal t13 As Decimal, ByVal t14 As Decimal, ByVal t15 As Decimal, ByVal t16 As Decimal, ByVal t17 As Decimal, ByVal t18 As Decimal, ByVal t19 As Decimal, ByVal t20 As Decimal, ByVal t21 As Decimal, ByVal t22 As Integer, ByVal t23 As Decimal, ByVal t24 As Decimal, ByVal t25 As Decimal, ByVal t26 As String, ByVal t27 As Decimal, ByVal t28 As Decimal, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As Decimal, ByVal t33 As Decimal, ByVal t34 As String, ByVal t35 As String, ByVal t36 As Decimal, ByVal t37 As Integer, ByVal t38 As Decimal, ByVal t39 As Decimal, ByVal t40 As Decimal, ByVal t41 As String, ByVal t42 As Decimal, ByVal t43 As String, ByVal t44 As String, ByVal t45 As Integer, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As Integer, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As Integer)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' The array is assembled in the same order as insert_record416, so a table used with
        ' either routine must have the same column layout.
        Dim oCmd2 As SqlCommand = BuildInsertCommand(table_name, oCmd.Connection, New Object() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57})
        Try
            oCmd.Connection.Open()
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A third copy of the 57-value insert with the same types, order and error caption as
    ''' insert_record416 and insert_record417.
    ''' </summary>
    Sub insert_record419(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As Decimal, ByVal t5 As Decimal, ByVal t6 As Decimal, ByVal t7 As Decimal, ByVal t8 As Decimal, ByVal t9 As Decimal, ByVal t10 As Decimal, ByVal t11 As Decimal, ByVal t12 As Decimal, ByVal t13 As Decimal, ByVal t14 As Decimal, ByVal t15 As Decimal, ByVal t16 As Decimal, ByVal t17 As Decimal, ByVal t18 As Decimal, ByVal t19 As Decimal, ByVal t20 As Decimal, ByVal t21 As Decimal, ByVal t22 As Integer, ByVal t23 As Decimal, ByVal t24 As Decimal, ByVal t25 As Decimal, ByVal t26 As String, ByVal t27 As Decimal, ByVal t28 As Decimal, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As Decimal, ByVal t33 As Decimal, ByVal t34 As String, ByVal t35 As String, ByVal t36 As Decimal, ByVal t37 As Integer, ByVal t38 As Decimal, ByVal t39 As Decimal, ByVal t40 As Decimal, ByVal t41 As String, ByVal t42 As Decimal, ByVal t43 As String, ByVal t44 As String, ByVal t45 As Integer, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As Integer, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As Integer)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim oCmd2 As SqlCommand = BuildInsertCommand(table_name, oCmd.Connection, New Object() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57})
        Try
            oCmd.Connection.Open()
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The first 57 parameters have the same types as insert_record419's, followed by 20 more
    ''' strings, t58 to t77, for a 77-column row.
    ''' </summary>
    Sub insert_record5419(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As Decimal, ByVal t5 As Decimal, ByVal t6 As Decimal, ByVal t7 As Decimal, ByVal t8 As Decimal, ByVal t9 As Decimal, ByVal t10 As Decimal, ByVal t11 As Decimal, ByVal t12 As Decimal, ByVal t13 As Decimal, ByVal t14 As Decimal, ByVal t15 As Decimal, ByVal t16 As Decimal, ByVal t17 As Decimal, ByVal t18 As Decimal, ByVal t19 As Decimal, ByVal t20 As Decimal, ByVal t21 As Decimal, ByVal t22 As Integer, ByVal t23 As Decimal, ByVal t24 As Decimal, ByVal t25 As Decimal, ByVal t26 As String, ByVal t27 As Decimal, ByVal t28 As Decimal, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As Decimal, ByVal t33 As Decimal, ByVal t34 As String, ByVal t35 As String, ByVal t36 As Decimal, ByVal t37 As Integer, ByVal t38 As Decimal, ByVal t39 As Decimal, ByVal t40 As Decimal, ByVal t41 As String, ByVal t42 As Decimal, ByVal t43 As String, ByVal t44 As String, ByVal t45 As Integer, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As Integer, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As Integer, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' Values t58 to t77 fill columns 58 to 77. Any of them passed as Nothing is written as an
        ' empty string.
        Dim oCmd2 As SqlCommand = BuildInsertCommand(table_name, oCmd.Connection, New Object() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77})
        Try
            oCmd.Connection.Open()
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' Uses the same caption as the 57-value routines, so a failure here looks the same to
            ' the user as one there.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes a 15-column row of strings only, so Decimal handling never applies here. Every value
    ''' is bound as text, and a Nothing becomes an empty string.
    ''' </summary>
    Sub insert_record5420(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim oCmd2 As SqlCommand = BuildInsertCommand(table_name, oCmd.Connection, New Object() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15})
        Try
            oCmd.Connection.Open()
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' This routine's caption differs from insert_record5421's only in its final code,
            ' which is the only way to tell which of the two failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5007")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes a 10-column row of strings. Apart from the count and the caption, it follows the same
    ''' open, execute and close steps as insert_record5420.
    ''' </summary>
    Sub insert_record5421(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim oCmd2 As SqlCommand = BuildInsertCommand(table_name, oCmd.Connection, New Object() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10})
        Try
            oCmd.Connection.Open()
            ' Only the number of rows affected is returned, and it is discarded; a statement that
            ' runs without error counts as success.
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5008")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Module
