' Creates SQL Server tables with fixed layouts and inserts single rows into them, all as methods
' of Form132. Every method builds a fresh SqlCommand in the shared form field oCmd, gives it a new
' connection built from CSUD, opens it, runs one statement, shows any exception in an exclamation
' message box, and closes the connection in Finally. The create methods prepend an identity
' "serial" primary key to their fixed columns. The insert methods flatten their arguments into a
' string array, bind each as @p1, @p2 and so on, and run an INSERT with no column list. A table
' must therefore already exist, and the number and order of values must match its non-identity
' columns.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class Form132
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one row of 197 string values into table_name. The values are bound by position, so
    ''' t1 lands in the first non-identity column, t2 in the second, and so on. Against a taa-style
    ''' table, the first column is taa01, which is an int. A numeric string such as "12" is
    ''' converted by the server, an empty string becomes 0, and any other text raises a conversion
    ''' error that is shown in the message box.
    ''' </summary>
    Public Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String,
                              ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
                              ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                              ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String,
                              ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String,
                              ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String,
                              ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String,
                              ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                              ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String,
                              ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String,
                              ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String,
                              ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String,
                              ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String,
                              ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String,
                              ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String,
                              ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String,
                              ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String,
                              ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String,
                              ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String,
                              ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String,
                              ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String,
                              ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String,
                              ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String,
                              ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String,
                              ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String,
                              ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String,
                              ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String,
                              ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String,
                              ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String,
                              ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String,
                              ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String,
                              ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String,
                              ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String,
                              ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String,
                              ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String,
                              ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String,
                              ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String,
                              ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String,
                              ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String,
                              ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String,
                              ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String,
                              ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String,
                              ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String,
                              ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String,
                              ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String,
                              ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String,
                              ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String,
                              ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String,
                              ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String,
                              ByVal t195 As String, ByVal t196 As String, ByVal t197 As String)
        ' oCmd is a form-level field, not a local, so every call replaces it. The Finally block
        ' closes whatever connection oCmd holds at that moment.
        oCmd = New SqlCommand
        ' CSUD is used as the connection string. Each call builds and opens its own connection
        ' instead of reusing one across calls.
        oCmd.Connection = New SqlConnection(CSUD)
        ' The insert command shares oCmd's connection, so opening and closing oCmd.Connection also
        ' opens and closes the connection this command runs on.
        Dim SQLInsert2 As New SqlCommand("", oCmd.Connection)
        Try
            ' If opening fails, control jumps to the message box. The Finally Close on a
            ' connection that never opened does nothing.
            oCmd.Connection.Open()
            ' The array order fixes the column order: values(0) becomes @p1 and fills the first
            ' non-identity column of the table.
            Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
                t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
                t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
                t81, t82, t83, t84, t85, t86, t87, t88, t89, t90,
                t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
                t101, t102, t103, t104, t105, t106, t107, t108, t109, t110,
                t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
                t121, t122, t123, t124, t125, t126, t127, t128, t129, t130,
                t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
                t141, t142, t143, t144, t145, t146, t147, t148, t149, t150,
                t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
                t161, t162, t163, t164, t165, t166, t167, t168, t169, t170,
                t171, t172, t173, t174, t175, t176, t177, t178, t179, t180,
                t181, t182, t183, t184, t185, t186, t187, t188, t189, t190,
                t191, t192, t193, t194, t195, t196, t197}
            ' The names array is sized to match values, which gives 197 slots (indices 0 to 196)
            ' for the placeholder list joined below.
            Dim names(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                ' Placeholder names are one-based, so index 0 gives "@p1" and index 196 gives
                ' "@p197". The same names appear in the parameter collection and in the VALUES
                ' list.
                names(i) = "@p" & (i + 1)
                ' A Nothing argument is replaced by an empty string, so every parameter carries a
                ' non-null value. As a result, NOT NULL columns never receive NULL from this path.
                ' AddWithValue infers the parameter type from the .NET String value.
                SQLInsert2.Parameters.AddWithValue(names(i), If(values(i), ""))
            Next
            ' Only the values are parameterised; table_name goes into the text as is and must be a
            ' valid table name. With no column list, SQL Server skips the identity "serial"
            ' column, and the placeholder count must equal the table's remaining columns.
            SQLInsert2.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            ' The row count returned by ExecuteNonQuery is ignored. A failure surfaces only as an
            ' exception caught below.
            SQLInsert2.ExecuteNonQuery()
        Catch ex As Exception
            ' Style 48 is the exclamation icon. The exception is swallowed after the message, so
            ' the caller continues as if the insert had run.
            Call MsgBox(ex.Message, 48, "DorroRio - A1242")
        Finally
            ' The connection is closed whether the insert succeeded or failed. Because it is read
            ' from the oCmd field, this closes the connection opened above only while no other
            ' call has reassigned oCmd.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates the widest taa-style table: an identity "serial" key, taa01 as int, then taa02
    ''' through taa210 as varchar(1200), all nullable. Rows go in with 210 positional values,
    ''' excluding serial.
    ''' </summary>
    Public Sub insert_table_u(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQLDatabase As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' The column list is one concatenated string. To add, remove or reorder a column, edit
            ' it here and in whatever insert call feeds this table, because inserts are
            ' positional.
            SQLDatabase.CommandText = "create table " & table_name &
                "(serial int not null Identity (1,1) primary key, taa01 int,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200)," &
                "taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200)," &
                "taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200)," &
                "taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200)," &
                "taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ," &
                "taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ," &
                "taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200)," &
                "taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ," &
                "taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200)," &
                "taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200)," &
                "taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200)," &
                "taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200)," &
                "taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200)," &
                "taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200), taa101 varchar (1200) ,taa102 varchar (1200) ,taa103 varchar (1200) ,taa104 varchar (1200)," &
                "taa105 varchar (1200),taa106 varchar (1200),taa107 varchar (1200),taa108 varchar (1200),taa109 varchar (1200),taa110 varchar (1200),taa111 varchar (1200),taa112 varchar (1200),taa113 varchar (1200),taa114 varchar (1200),taa115 varchar (1200),taa116 varchar (1200),taa117 varchar (1200),taa118 varchar (1200),taa119 varchar (1200),taa120 varchar (1200),taa121 varchar (1200),taa122 varchar (1200)," &
                "taa123 varchar (1200) ,taa124 varchar (1200) ,taa125 varchar (1200)  ,taa126 varchar (1200) ,taa127 varchar (1200)  ,taa128 varchar (1200) ,taa129 varchar (1200) ,taa130 varchar (1200) ,taa131 varchar (1200) ,taa132 varchar (1200)  ,taa133 varchar (1200)  ,taa134 varchar (1200)," &
                "taa135 varchar (1200),taa136 varchar (1200)  ,taa137 varchar (1200) ,taa138 varchar (1200)  ,taa139 varchar (1200)  ,taa140 varchar (1200)  ,taa141 varchar (1200),taa142 varchar (1200) , taa143 varchar (1200)," &
                "taa144 varchar (1200),taa145 varchar (1200),taa146 varchar (1200),taa147 varchar (1200),taa148 varchar (1200),taa149 varchar (1200),taa150 varchar (1200), taa151 varchar (1200) ,taa152 varchar (1200) ,taa153 varchar (1200) ,taa154 varchar (1200)," &
                "taa155 varchar (1200),taa156 varchar (1200),taa157 varchar (1200),taa158 varchar (1200),taa159 varchar (1200),taa160 varchar (1200),taa161 varchar (1200),taa162 varchar (1200),taa163 varchar (1200),taa164 varchar (1200),taa165 varchar (1200),taa166 varchar (1200),taa167 varchar (1200),taa168 varchar (1200),taa169 varchar (1200),taa170 varchar (1200),taa171 varchar (1200),taa172 varchar (1200)," &
                "taa173 varchar (1200) ,taa174 varchar (1200) ,taa175 varchar (1200)  ,taa176 varchar (1200) ,taa177 varchar (1200)  ,taa178 varchar (1200) ,taa179 varchar (1200) ,taa180 varchar (1200) ,taa181 varchar (1200) ,taa182 varchar (1200)  ,taa183 varchar (1200)  ,taa184 varchar (1200)," &
                "taa185 varchar (1200),taa186 varchar (1200)  ,taa187 varchar (1200) ,taa188 varchar (1200)  ,taa189 varchar (1200)  ,taa190 varchar (1200)  ,taa191 varchar (1200),taa192 varchar (1200) , taa193 varchar (1200),taa194 varchar (1200),taa195 varchar (1200),taa196 varchar (1200),taa197 varchar (1200),taa198 varchar (1200),taa199 varchar (1200),taa200 varchar (1200),taa201 varchar (1200),taa202 varchar (1200),taa203 varchar (1200),taa204 varchar (1200),taa205 varchar (1200),taa206 varchar (1200),taa207 varchar (1200),taa208 varchar (1200),taa209 varchar (1200),taa210 varchar (1200))"
            ' CREATE TABLE fails if table_name already exists. That error is reported by the
            ' message box rather than thrown, so calling this twice is harmless to the existing
            ' table.
            SQLDatabase.ExecuteNonQuery()
        Catch ex As Exception
            ' The title suffix differs in every method, which tells which statement raised the
            ' error shown.
            Call MsgBox(ex.Message, 48, "DorroRio - A3177")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a 100-column taa table: taa01 int and taa02 to taa100 as nullable varchar(1200).
    ''' Apart from its message-box title, it matches insert_table_u cut off at taa100.
    ''' </summary>
    Public Sub insert_table231_2(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQLDatabase As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Any positional insert into this table needs exactly 100 values, starting with a
            ' number for taa01.
            SQLDatabase.CommandText = "create table " & table_name &
                "(serial int not null Identity (1,1) primary key, taa01 int,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200)," &
                "taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200)," &
                "taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200)," &
                "taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200)," &
                "taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ," &
                "taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ," &
                "taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200)," &
                "taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ," &
                "taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200)," &
                "taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200)," &
                "taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200)," &
                "taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200)," &
                "taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200)," &
                "taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200))"
            SQLDatabase.ExecuteNonQuery()
        Catch ex As Exception
            Call MsgBox(ex.Message, 48, "DorroRio - A3176")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a 50-column taa table (taa01 int, taa02 to taa50 varchar(1200)). Unlike the wider
    ''' variants, several columns are NOT NULL: taa02, taa03, taa23 to taa33 and taa36 to taa40.
    ''' </summary>
    Public Sub insert_table231_1(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQLDatabase As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' The insert helpers turn Nothing into an empty string, so the NOT NULL columns here
            ' reject only NULLs sent by other code. Empty text is still accepted.
            SQLDatabase.CommandText = "create table " & table_name &
                "(serial int not null Identity (1,1) primary key, taa01 int,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200)," &
                "taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200)," &
                "taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200)," &
                "taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200)," &
                "taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null," &
                "taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null," &
                "taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200)," &
                "taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ," &
                "taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200)," &
                "taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            SQLDatabase.ExecuteNonQuery()
        Catch ex As Exception
            Call MsgBox(ex.Message, 48, "DorroRio - A2320")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a seven-value row whose first value is an integer. t1 goes through CStr before
    ''' binding, so the whole row is passed as strings, and the server converts t1 back if the
    ''' target column is numeric.
    ''' </summary>
    Public Sub insert_record2(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String,
                             ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
                             ByVal t7 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQLInsert2 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' CStr(t1) turns, for example, 7 into "7", so it can share the string array with t2 to
            ' t7. The server converts "7" back for an int column.
            Dim values As String() = {CStr(t1), t2, t3, t4, t5, t6, t7}
            Dim names(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                names(i) = "@p" & (i + 1)
                ' Same null-to-empty rule as the other inserts. Only t2 to t7 can be Nothing here,
                ' because t1 has already been turned into text.
                SQLInsert2.Parameters.AddWithValue(names(i), If(values(i), ""))
            Next
            ' Seven placeholders, @p1 to @p7, so the target table must have exactly seven
            ' non-identity columns, in this order.
            SQLInsert2.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            SQLInsert2.ExecuteNonQuery()
        Catch ex As Exception
            Call MsgBox(ex.Message, 48, "DorroRio - A1241")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Parameter names do not follow column order: t22 is the seventh argument, t8 the ninth, and
    ''' t23 and t24 follow t21. The array below, not the names, decides which column receives which
    ''' value.
    ''' </summary>
    Public Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String,
                             ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
                             ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String,
                             ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String,
                              ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String,
                              ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String,
                             ByVal t23 As Integer, ByVal t24 As Integer, ByVal t25 As String, ByVal t26 As String,
                              ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                              ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String,
                              ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String,
                              ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String,
                              ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String,
                              ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String,
                              ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQLInsert1 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Order of binding: t1 to t6 become @p1 to @p6, CStr(t22) is @p7, t7 is @p8, CStr(t8)
            ' is @p9, t9 to t21 are @p10 to @p22, CStr(t23) and CStr(t24) are @p23 and @p24, and
            ' t25 to t54 are @p25 to @p54.
            Dim values As String() = {t1, t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10,
                t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21,
                CStr(t23), CStr(t24), t25, t26, t27, t28, t29, t30, t31, t32,
                t33, t34, t35, t36, t37, t38, t39, t40, t41, t42,
                t43, t44, t45, t46, t47, t48, t49, t50, t51, t52,
                t53, t54}
            Dim names(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                names(i) = "@p" & (i + 1)
                ' The integer arguments were already converted by CStr and are never Nothing. Only
                ' the string arguments can be replaced by an empty string here.
                SQLInsert1.Parameters.AddWithValue(names(i), If(values(i), ""))
            Next
            ' The statement has 54 placeholders, so the target table needs 54 non-identity columns
            ' matching this mixed order.
            SQLInsert1.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"

            SQLInsert1.ExecuteNonQuery()
        Catch ex As Exception
            Call MsgBox(ex.Message, 48, "DorroRio - A1238")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table of twelve NOT NULL varchar(350) columns, bshow1 to bshow12, after the
    ''' identity key. A positional insert needs twelve values.
    ''' </summary>
    Public Sub insert_table226(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQLDatabase As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Values longer than 350 characters fail the insert with a truncation error instead of
            ' being cut short.
            SQLDatabase.CommandText = "create table " & table_name &
                "(serial int not null Identity (1,1) primary key," &
                "bshow1 varchar (350) not null,bshow2 varchar (350) not null,bshow3 varchar (350) not null," &
            "bshow4 varchar (350) not null,bshow5 varchar (350) not null,bshow6 varchar (350) not null," &
            "bshow7 varchar (350) not null,bshow8 varchar (350) not null,bshow9 varchar (350) not null," &
            "bshow10 varchar (350) not null,bshow11 varchar (350) not null,bshow12 varchar (350) not null)"
            SQLDatabase.ExecuteNonQuery()
        Catch ex As Exception
            Call MsgBox(ex.Message, 48, "DorroRio - A2222")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a wide table with serial as identity key and bnumber as int. Every other column is
    ''' varchar(MAX), ending with bill1 to bill70. Amounts, prices, dates and discounts are
    ''' therefore stored as text, and any arithmetic or sorting on them must convert first.
    ''' </summary>
    Public Sub insert_table228t(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQLDatabase As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' The NOT NULL columns (acount, material, a_out, a_in, ppu, s_house, discount,
            ' c_amount, bdate, payway, bkind, price, mmed, fdiscount, diskind, msum, profit,
            ' transport) must be given a value in every insert. An empty string satisfies the
            ' constraint.
            SQLDatabase.CommandText = "create table " & table_name &
                "(serial int not null Identity (1,1) primary key,bnumber int,acount varchar(MAX) not null,material varchar(MAX) not null," &
                "amo1 varchar(MAX),ppu1 varchar(MAX),sum1 varchar(MAX),amo2 varchar(MAX),ppu2 varchar(MAX),sum2 varchar(MAX)," &
                "amo3 varchar(MAX),ppu3 varchar(MAX),sum3 varchar(MAX),amo4 varchar(MAX),ppu4 varchar(MAX),sum4 varchar(MAX)," &
                "amo5 varchar(MAX),ppu5 varchar(MAX),sum5 varchar(MAX),amo6 varchar(MAX),ppu6 varchar(MAX),sum6 varchar(MAX)," &
                "kind varchar(MAX),a_out varchar(MAX) not null,a_in varchar(MAX) not null,ppu varchar(MAX) not null ,s_house varchar(MAX) not null," &
                "discount varchar(MAX) not null ,c_amount varchar(MAX) not null,bdate varchar(MAX) not null,payway varchar(MAX) not null," &
                "bkind varchar(MAX) not null,price varchar(MAX) not null ,mmed varchar(MAX) not null ,declaration varchar(MAX),scubnum varchar(MAX),fdiscount varchar(MAX) not null ,diskind varchar(MAX) not null," &
                "msum varchar(MAX) not null ,profit varchar(MAX) not null ,transport varchar(MAX) not null ,place varchar(MAX),amo varchar(MAX) ," &
                " unite varchar(MAX),bname varchar(MAX),brank varchar(MAX),perprof varchar(MAX),gprof varchar(MAX),lpay varchar(MAX),lsel varchar(MAX),aco_bal varchar(MAX),opp_aco varchar(MAX),carde varchar(MAX),agent varchar(MAX)," &
                "m_center varchar(MAX),m_discount varchar(MAX),m_tran varchar(MAX),v_end varchar(MAX)," &
                "orderz varchar(MAX),bill1 varchar(MAX),bill2 varchar(MAX),bill3 varchar(MAX),bill4 varchar(MAX),bill5 varchar(MAX)," &
                "bill6 varchar(MAX),bill7 varchar(MAX),bill8 varchar(MAX),bill9 varchar(MAX),bill10 varchar(MAX),bill11 varchar(MAX)," &
                "bill12 varchar(MAX),bill13 varchar(MAX),bill14 varchar(MAX),bill15 varchar(MAX),bill16 varchar(MAX)," &
                "bill17 varchar(MAX),bill18 varchar(MAX),bill19 varchar(MAX),bill20 varchar(MAX),bill21 varchar(MAX),bill22 varchar(MAX)," &
                "bill23 varchar(MAX),bill24 varchar(MAX),bill25 varchar(MAX),bill26 varchar(MAX),bill27 varchar(MAX),bill28 varchar(MAX)," &
                "bill29 varchar(MAX),bill30 varchar(MAX),bill31 varchar(MAX),bill32 varchar(MAX),bill33 varchar(MAX),bill34 varchar(MAX)," &
                "bill35 varchar(MAX),bill36 varchar(MAX),bill37 varchar(MAX),bill38 varchar(MAX),bill39 varchar(MAX),bill40 varchar(MAX)," &
                "bill41 varchar(MAX),bill42 varchar(MAX),bill43 varchar(MAX),bill44 varchar(MAX),bill45 varchar(MAX),bill46 varchar(MAX)," &
                "bill47 varchar(MAX),bill48 varchar(MAX),bill49 varchar(MAX),bill50 varchar(MAX),bill51 varchar(MAX),bill52 varchar(MAX)," &
                "bill53 varchar(MAX),bill54 varchar(MAX),bill55 varchar(MAX),bill56 varchar(MAX),bill57 varchar(MAX),bill58 varchar(MAX)," &
                "bill59 varchar(MAX),bill60 varchar(MAX),bill61 varchar(MAX),bill62 varchar(MAX),bill63 varchar(MAX),bill64 varchar(MAX)," &
                "bill65 varchar(MAX),bill66 varchar(MAX),bill67 varchar(MAX),bill68 varchar(MAX),bill69 varchar(MAX),bill70 varchar(MAX))"
            SQLDatabase.ExecuteNonQuery()
        Catch ex As Exception
            Call MsgBox(ex.Message, 48, "DorroRio - A3003")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a small table with the identity key plus seven nullable varchar(MAX) columns,
    ''' snumber to sname3. A positional insert needs seven strings in that order.
    ''' </summary>
    Public Sub insert_table4(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQLDatabase As New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' All seven data columns are varchar(MAX), so snumber is stored as text. Comparisons
            ' on it are textual: "10" sorts before "9".
            SQLDatabase.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,snumber varchar(MAX),sname varchar(MAX),saddress varchar(MAX),sdef varchar(MAX),sname1 varchar(MAX),sname2 varchar(MAX),sname3 varchar(MAX))"
            SQLDatabase.ExecuteNonQuery()
        Catch ex As Exception
            Call MsgBox(ex.Message, 48, "DorroRio - A1199")
        Finally
            ' This close runs after the CREATE TABLE, whether it succeeded or failed, so no
            ' connection from this method stays open.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
