' Builds and runs SQL Server statements: it inserts rows whose values go in as numbered
' parameters, sets one column across a whole table, and creates or drops tables with fixed
' layouts. Each statement runs its table name through SqlName, and SqlValues adds the row values
' to the command as parameters and returns their placeholder list. The methods share the
' module-level oCmd, and each new command borrows its Connection. Several methods first replace
' oCmd with a fresh command on a connection built from CSUD, so later callers use that connection.
' Errors are mostly shown in a message box rather than thrown, and every method that opens the
' connection closes it in a Finally block.
Partial Module Module3
    Private Function SqlValues(ByVal command As SqlClient.SqlCommand, ByVal ParamArray values() As Object) As String
        Dim names As New List(Of String)
        For i As Integer = 0 To values.Length - 1
            Dim name As String = "@p" & i
            ' AddWithValue takes the SQL type from the .NET type: a String becomes nvarchar, an
            ' Integer int and a Decimal decimal. Each insert therefore relies on SQL Server
            ' converting these to the column types.
            command.Parameters.AddWithValue(name, If(values(i), String.Empty))
            names.Add(name)
        Next
        Return String.Join(",", names)
    End Function
    ''' <summary>
    ''' Quotes a possibly schema-qualified name for SQL Server. It splits on every dot, wraps each
    ''' part in square brackets and doubles any closing bracket inside a part so it cannot end the
    ''' quoting early. For example "dbo.my]tab" becomes "[dbo].[my]]tab]". A Nothing name becomes
    ''' "[]". A dot inside a single name is always treated as a separator, so that name is split in
    ''' two.
    ''' </summary>
    Private Function SqlName(ByVal name As String) As String
        Dim parts() As String = If(name, String.Empty).Split("."c)
        For i As Integer = 0 To parts.Length - 1
            parts(i) = "[" & parts(i).Replace("]", "]]") & "]"
        Next
        Return String.Join(".", parts)
    End Function
    Public Sub insert_record118(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As Integer, ByVal t22 As Integer, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t25 As Integer, ByVal t26 As Integer, ByVal t27 As Integer, ByVal t28 As Integer, ByVal t29 As String, ByVal t30 As Integer, ByVal t31 As Integer, ByVal t32 As Integer, ByVal t33 As Integer, ByVal t34 As Integer, ByVal t35 As Integer, ByVal t36 As Integer, ByVal t37 As Integer, ByVal t38 As String, ByVal t39 As Integer, ByVal t40 As Integer, ByVal t41 As Integer, ByVal t42 As Integer, ByVal t43 As Integer, ByVal t44 As Integer, ByVal t45 As Integer, ByVal t46 As Integer, ByVal t47 As String, ByVal t48 As Integer, ByVal t49 As Integer, ByVal t50 As Integer, ByVal t51 As Integer, ByVal t52 As Integer, ByVal t53 As Integer, ByVal t54 As Integer, ByVal t55 As Integer, ByVal t56 As String, ByVal t57 As Integer, ByVal t58 As Integer, ByVal t59 As Integer, ByVal t60 As Integer, ByVal t61 As Integer, ByVal t62 As Integer, ByVal t63 As Integer, ByVal t64 As Integer, ByVal t65 As String, ByVal t66 As Integer, ByVal t67 As Integer, ByVal t68 As Integer, ByVal t69 As Integer, ByVal t70 As Integer, ByVal t71 As Integer, ByVal t72 As Integer, ByVal t73 As Integer, ByVal t74 As Integer, ByVal t75 As Integer, ByVal t76 As Integer, ByVal t77 As Integer, ByVal t78 As Integer, ByVal t79 As Integer, ByVal t80 As String, ByVal t81 As String, ByVal t82 As Integer, ByVal t83 As Integer, ByVal t84 As Integer, ByVal t85 As Integer, ByVal t86 As Integer, ByVal t87 As String, ByVal t88 As Integer, ByVal t89 As Integer, ByVal t90 As Integer, ByVal t91 As Integer, ByVal t92 As Integer, ByVal t93 As Integer, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As Integer, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As Integer, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As Integer, ByVal t121 As Integer, ByVal t122 As Integer, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As Integer, ByVal t127 As Integer, ByVal t128 As Integer, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As Integer, ByVal t133 As Integer, ByVal t134 As Integer, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As Integer, ByVal t139 As Integer, ByVal t140 As Integer, ByVal t141 As String, ByVal t142 As Integer, ByVal t143 As Integer, ByVal t144 As Integer, ByVal t145 As Integer, ByVal t146 As Integer, ByVal t147 As Integer, ByVal t148 As String, ByVal t149 As Integer, ByVal t150 As Integer, ByVal t151 As Integer, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String)
        ' Open runs before the Try. A connection that fails to open, or one that is already open,
        ' raises an exception to the caller without the message box or the Finally close.
        oCmd.Connection.Open()
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        table_name = SqlName(table_name)
        Try
            ' Only the bracketed table name is joined into the statement text. All 200 values
            ' travel as parameters, well under the SQL Server limit of 2100 parameters per
            ' request.
            oCmd_process.CommandText = "insert into " & table_name & " values ( " & SqlValues(oCmd_process, t1, t2, t3, t4, t5, t6, t7, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160, t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180, t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200, t201) & ")"
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            ' Any failure, such as a column count or type mismatch, shows its message here and is
            ' not rethrown, so the caller cannot tell that the insert failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            ' Closes the connection even after an error, leaving oCmd.Connection closed for the
            ' next method that opens it.
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_record201(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As Integer)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd_process.CommandText = "insert into " & SqlName(table_name) & " values ( " & SqlValues(oCmd_process, t1, t2, t3, t4, t5) & ")"
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Public Sub insert_record202(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As Integer, ByVal t6 As Integer, ByVal t7 As String)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd_process.CommandText = "insert into " & SqlName(table_name) & " values ( " & SqlValues(oCmd_process, t1, t2, t3, t4, t5, t6, t7) & ")"
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Public Sub insert_record442(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As Integer, ByVal t14 As Integer, ByVal t15 As Integer)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oCmd_process.CommandText = "insert into " & SqlName(table_name) & " values ( " & SqlValues(oCmd_process, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15) & ")"
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table with seven columns, where serial is an identity primary key starting at 1
    ''' and rising by 1, so inserts supply only the other six. It first replaces the module-level
    ''' oCmd with a new command on a fresh CSUD connection, and later methods here share that
    ''' connection.
    ''' </summary>
    Public Sub insert_history(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oCmd_process.CommandText = "create table " & SqlName(table_name) & "(serial int not null Identity (1,1) primary key,bar int, name varchar (200),number int ,employee varchar (200),dname varchar (50),sdate varchar (50))"
            ' Errors from this call, for example when a table with this name already exists, fall
            ' into the empty Catch and are dropped silently. The Finally still closes the
            ' connection.
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_record445(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As Integer, ByVal t11 As Integer, ByVal t12 As Integer, ByVal t13 As Integer, ByVal t14 As Integer)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oCmd_process.CommandText = "insert into " & SqlName(table_name) & " values ( " & SqlValues(oCmd_process, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14) & ")"
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_record13(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Decimal, ByVal t9 As Decimal, ByVal t10 As Decimal, ByVal t11 As Decimal, ByVal t12 As Decimal, ByVal t13 As Decimal, ByVal t14 As Integer, ByVal t15 As String, ByVal t16 As Integer)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            ' Opening inside the Try routes connection errors to the message box as well. If Open
            ' failed, the Close in Finally does nothing harmful, because closing a SqlConnection
            ' that is not open has no effect.
            oCmd.Connection.Open()
            oCmd_process.CommandText = "insert into " & SqlName(table_name) & " values ( " & SqlValues(oCmd_process, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16) & ")"
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets ver_b to t1 in every row of table_name, since the update has no WHERE clause. A Nothing
    ''' t1 is stored as an empty string. The number of affected rows is discarded.
    ''' </summary>
    Public Sub up_basic(ByVal table_name As String, ByVal t1 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim str As String
        str = "update " & SqlName(table_name) & " set  ver_b = @ver_b"
        Dim s As New SqlClient.SqlCommand(str, oCmd.Connection)
        s.Parameters.AddWithValue("@ver_b", If(t1, String.Empty))
        Try
            oCmd.Connection.Open()
            s.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4117")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table with the identity serial key and twelve required varchar(300) columns.
    ''' Because they are not null, every insert must give each a value. An insert through SqlValues
    ''' meets that even for Nothing strings, which it sends as empty.
    ''' </summary>
    Public Sub insert_table52(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        ' As in insert_record442, Open is outside the Try, so a failed connection raises to the
        ' caller rather than reaching the message box.
        oCmd.Connection.Open()
        Try
            oCmd_process.CommandText = "create table " & SqlName(table_name) & "(serial int not null Identity (1,1) primary key,billshow1 varchar (300) not null,billshow2 varchar (300) not null,billshow3 varchar (300) not null,billshow4 varchar (300) not null,billshow5 varchar (300) not null,billshow6 varchar (300) not null,billshow7 varchar (300) not null,billshow8 varchar (300) not null,billshow9 varchar (300) not null,billshow10 varchar (300) not null,billshow11 varchar (300) not null,billshow12 varchar (300) not null)"
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Drops table_name along with all its rows. If no such table exists, SQL Server returns an
    ''' error, which is shown in the message box.
    ''' </summary>
    Public Sub delet_table2(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oCmd_process.CommandText = "drop table " & SqlName(table_name)
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table with the serial key, a material column and thirty fmat columns, all nullable
    ''' varchar(350). An insert without a column list must supply 31 values.
    ''' </summary>
    Public Sub insert_table551(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_process.CommandText = "create table " & SqlName(table_name) & "(serial int not null Identity (1,1) primary key,material varchar (350),fmat1 varchar (350),fmat2 varchar (350),fmat3 varchar (350),fmat4 varchar (350),fmat5 varchar (350),fmat6 varchar (350),fmat7 varchar (350),fmat8 varchar (350),fmat9 varchar (350),fmat10 varchar (350),fmat11 varchar (350),fmat12 varchar (350),fmat13 varchar (350),fmat14 varchar (350),fmat15 varchar (350),fmat16 varchar (350),fmat17 varchar (350),fmat18 varchar (350),fmat19 varchar (350),fmat20 varchar (350),fmat21 varchar (350),fmat22 varchar (350),fmat23 varchar (350),fmat24 varchar (350),fmat25 varchar (350),fmat26 varchar (350),fmat27 varchar (350),fmat28 varchar (350),fmat29 varchar (350),fmat30 varchar (350))"
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table of seventeen nullable varchar columns, from 10 to 100 characters, after the
    ''' serial key. Every value is stored as text, so sorting or summing any column numerically in
    ''' SQL needs an explicit conversion.
    ''' </summary>
    Public Sub insert_table36(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_process.CommandText = "create table " & SqlName(table_name) & "(serial int not null Identity (1,1) primary key,  material varchar (100), amo  varchar (10),unite  varchar (50), place varchar (50), pricing varchar (20),sumprice varchar (20), place1 varchar (50), place2 varchar (50), place3 varchar (50), place4 varchar (50), place5 varchar (50), place6 varchar (50), place7 varchar (50), place8 varchar (50), place9 varchar (50), place10 varchar (50), place11 varchar (50)) "
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates the serial key plus four nullable varchar(300) columns, so a positional insert must
    ''' give exactly four values.
    ''' </summary>
    Public Sub insert_table56(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_process.CommandText = "create table " & SqlName(table_name) & "(serial int not null Identity (1,1) primary key ,tot1 varchar (300),tot2 varchar (300),tot3 varchar (300),tot4 varchar (300))"
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table with the serial key and fifty nullable varchar(300) columns. An insert
    ''' without a column list must therefore supply exactly fifty values in column order.
    ''' </summary>
    Public Sub insert_table67(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_process.CommandText = "create table " & SqlName(table_name) & "(serial int not null Identity (1,1) primary key, hamza1 varchar (300) , hamza2 varchar (300), hamza3 varchar (300) ,hamza4 varchar (300),hamza5 varchar (300) ,hamza6 varchar (300) ,hamza7 varchar (300),hamza8 varchar (300) ,hamza9 varchar (300) ,hamza10 varchar (300)  ,hamza11 varchar (300),hamza12 varchar (300) ,hamza13 varchar (300) ,hamza14 varchar (300) ,hamza15 varchar (300) ,hamza16 varchar (300),hamza17 varchar (300),hamza18 varchar (300) ,hamza19 varchar (300) ,hamza20 varchar (300) ,hamza21 varchar (300) ,hamza22 varchar (300) ,hamza23 varchar (300) ,hamza24 varchar (300) ,hamza25 varchar (300) ,hamza26 varchar (300) ,hamza27 varchar (300) ,hamza28 varchar (300) ,hamza29 varchar (300),hamza30 varchar (300) ,hamza31 varchar (300) ,hamza32 varchar (300),hamza33 varchar (300) ,hamza34 varchar (300) ,hamza35 varchar (300) ,hamza36 varchar (300) ,hamza37 varchar (300) ,hamza38 varchar (300) ,hamza39 varchar (300) ,hamza40 varchar (300),hamza41 varchar (300),hamza42 varchar (300),hamza43 varchar (300),hamza44 varchar (300),hamza45 varchar (300),hamza46 varchar (300),hamza47 varchar (300),hamza48 varchar (300),hamza49 varchar (300),hamza50 varchar (300))"
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - M1055")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table with the serial key and thirty required varchar(300) columns. As with
    ''' insert_table52, every data column is not null, so each insert must provide all thirty
    ''' values.
    ''' </summary>
    Public Sub insert_table2215(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd_process As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd_process.CommandText = "create table " & SqlName(table_name) & "(serial int not null Identity (1,1) primary key,dug1 varchar (300) not null,dug2 varchar (300) not null,dug3 varchar (300) not null,dug4  varchar (300) not null,dug5 varchar (300) not null ,dug6 varchar (300) not null,dug7 varchar (300) not null,dug8 varchar (300) not null,dug9 varchar (300) not null,dug10 varchar (300) not null,dug11 varchar (300) not null,dug12 varchar (300) not null,dug13 varchar (300) not null,dug14  varchar (300) not null,dug15 varchar (300) not null ,dug16 varchar (300) not null,dug17 varchar (300) not null,dug18 varchar (300) not null,dug19 varchar (300) not null,dug20 varchar (300) not null,dug21 varchar (300) not null,dug22 varchar (300) not null,dug23 varchar (300) not null,dug24  varchar (300) not null,dug25 varchar (300) not null ,dug26 varchar (300) not null,dug27 varchar (300) not null,dug28 varchar (300) not null,dug29 varchar (300) not null,dug30 varchar (300) not null)"
            oCmd_process.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - M1136")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Module
