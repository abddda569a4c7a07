' Builds and runs SQL Server statements against the database that the connection string CSUD
' points to. One method updates 140 columns of a table through parameters. Several methods add
' varchar (1200) columns with ALTER TABLE, and the rest create fixed table layouts with CREATE
' TABLE. Most methods replace the module-level oCmd with a new command on a fresh
' SqlConnection(CSUD). insert_table4, insert_table58, insert_table59 and insert_table60 do not;
' they open whatever connection oCmd already holds, so another method must have set oCmd first.
' Errors are shown in a message box (or dropped) and never passed back, so callers cannot tell
' success from failure.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Module Module3

#Region "DB CONNECTION"

    ''' <summary>
    ''' Wraps a name in square brackets for use as a SQL Server identifier, doubling each closing
    ''' bracket so it cannot end the identifier early. For example, "a]b" becomes "[a]]b]". A null
    ''' name becomes "[]", an empty delimited identifier that SQL Server does not accept, so the
    ''' statement using it fails.
    ''' </summary>
    Private Function QuoteIdentifier(ByVal name As String) As String
        Return "[" & If(name, "").Replace("]", "]]") & "]"
    End Function


    ''' <summary>
    ''' The arguments come in 140 pairs. Each odd-numbered argument (t1, t3, ... t279) is a column
    ''' name, and the even argument right after it is that column's new value. All 140 columns are
    ''' written by one statement, so every pair must name a real column of the table.
    ''' </summary>
    Public Sub update_record42(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String, ByVal t216 As String, ByVal t217 As String, ByVal t218 As String, ByVal t219 As String, ByVal t220 As String, ByVal t221 As String, ByVal t222 As String, ByVal t223 As String, ByVal t224 As String, ByVal t225 As String, ByVal t226 As String, ByVal t227 As String, ByVal t228 As String, ByVal t229 As String, ByVal t230 As String, ByVal t231 As String, ByVal t232 As String, ByVal t233 As String, ByVal t234 As String, ByVal t235 As String, ByVal t236 As String, ByVal t237 As String, ByVal t238 As String, ByVal t239 As String, ByVal t240 As String, ByVal t241 As String, ByVal t242 As String, ByVal t243 As String, ByVal t244 As String, ByVal t245 As String, ByVal t246 As String, ByVal t247 As String, ByVal t248 As String, ByVal t249 As String, ByVal t250 As String, ByVal t251 As String, ByVal t252 As String, ByVal t253 As String, ByVal t254 As String, ByVal t255 As String, ByVal t256 As String, ByVal t257 As String, ByVal t258 As String, ByVal t259 As String, ByVal t260 As String, ByVal t261 As String, ByVal t262 As String, ByVal t263 As String, ByVal t264 As String, ByVal t265 As String, ByVal t266 As String, ByVal t267 As String, ByVal t268 As String, ByVal t269 As String, ByVal t270 As String, ByVal t271 As String, ByVal t272 As String, ByVal t273 As String, ByVal t274 As String, ByVal t275 As String, ByVal t276 As String, ByVal t277 As String, ByVal t278 As String, ByVal t279 As String, ByVal t280 As String)
        ' Replaces the shared oCmd with a new command whose fresh connection is used by the open,
        ' execute and close below. Methods in this module that skip this step depend on oCmd
        ' having been set here or in a similar method.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Collects only the names, in pair order, so index i holds the name passed as argument
        ' 2i+1.
        Dim sCols() As String = {t1, t3, t5, t7, t9, t11, t13, t15, t17, t19, t21, t23, t25, t27, t29, t31, t33, t35, t37, t39, t41, t43, t45, t47, t49, t51, t53, t55, t57, t59, t61, t63, t65, t67, t69, t71, t73, t75, t77, t79, t81, t83, t85, t87, t89, t91, t93, t95, t97, t99, t101, t103, t105, t107, t109, t111, t113, t115, t117, t119, t121, t123, t125, t127, t129, t131, t133, t135, t137, t139, t141, t143, t145, t147, t149, t151, t153, t155, t157, t159, t161, t163, t165, t167, t169, t171, t173, t175, t177, t179, t181, t183, t185, t187, t189, t191, t193, t195, t197, t199, t201, t203, t205, t207, t209, t211, t213, t215, t217, t219, t221, t223, t225, t227, t229, t231, t233, t235, t237, t239, t241, t243, t245, t247, t249, t251, t253, t255, t257, t259, t261, t263, t265, t267, t269, t271, t273, t275, t277, t279}
        Dim sSets(sCols.Length - 1) As String
        For i As Integer = 0 To sCols.Length - 1
            ' The parameter number is the position of the matching value argument. i = 0 gives @t2
            ' and i = 139 gives @t280, which ties each SET clause to the value at the same index
            ' in sVals.
            sSets(i) = QuoteIdentifier(sCols(i)) & " = @t" & (i * 2 + 2)
        Next
        ' No WHERE clause follows, so the new values are written to every row of the table. With
        ' the first two pairs ("qty","5") and ("note","x"), the text begins update [tbl] set [qty]
        ' = @t2,[note] = @t4 and goes on through @t280.
        Dim sSql As String = "update " & QuoteIdentifier(table_name) & " set " & String.Join(",", sSets)
        ' A second command on the same connection carries the text and the parameters; oCmd is
        ' used here only to hold that connection.
        Dim oCmd2 As New SqlCommand(sSql, oCmd.Connection)
        ' Values are gathered in the same order as sCols, so sVals(i) belongs to the column named
        ' in sCols(i).
        Dim sVals() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52, t54, t56, t58, t60, t62, t64, t66, t68, t70, t72, t74, t76, t78, t80, t82, t84, t86, t88, t90, t92, t94, t96, t98, t100, t102, t104, t106, t108, t110, t112, t114, t116, t118, t120, t122, t124, t126, t128, t130, t132, t134, t136, t138, t140, t142, t144, t146, t148, t150, t152, t154, t156, t158, t160, t162, t164, t166, t168, t170, t172, t174, t176, t178, t180, t182, t184, t186, t188, t190, t192, t194, t196, t198, t200, t202, t204, t206, t208, t210, t212, t214, t216, t218, t220, t222, t224, t226, t228, t230, t232, t234, t236, t238, t240, t242, t244, t246, t248, t250, t252, t254, t256, t258, t260, t262, t264, t266, t268, t270, t272, t274, t276, t278, t280}
        For i As Integer = 0 To sVals.Length - 1
            ' A null value is sent as an empty string, not a database NULL. AddWithValue with a
            ' String infers an nvarchar parameter, and the server converts it to the column's
            ' type. A text that will not convert makes the whole statement fail, and no column is
            ' changed.
            oCmd2.Parameters.AddWithValue("@t" & (i * 2 + 2), If(sVals(i), ""))
        Next

        ' The open is inside the Try here, so a failure to connect is also reported through the
        ' message box rather than reaching the caller.
        Try
            oCmd.Connection.Open()
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and then swallowed, so the caller continues as if the update had
            ' happened.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3043")
        Finally
            ' Close runs after success and after failure alike, so this method does not leave its
            ' connection open.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds four varchar (1200) columns to the table in a single ALTER TABLE statement. SQL Server
    ''' applies it as one unit, so if any of the four names already exists in the table, none of
    ''' them is added.
    ''' </summary>
    Public Sub fixe_table17(ByVal table_name As String, colm_name1 As String, colm_name2 As String, colm_name3 As String, colm_name4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        ' The open is outside the Try, so a failure to connect is not caught here. It passes to
        ' the caller with no message box.
        oCmd.Connection.Open()
        Try
            ' For example, ("T","a","b","c","d") gives ALTER TABLE [T] ADD [a] varchar (1200),[b]
            ' varchar (1200),[c] varchar (1200),[d] varchar (1200).
            Dim sSql As String = "ALTER TABLE " & QuoteIdentifier(table_name) & " ADD " & QuoteIdentifier(colm_name1) & " varchar (1200)," & QuoteIdentifier(colm_name2) & " varchar (1200)," & QuoteIdentifier(colm_name3) & " varchar (1200)," & QuoteIdentifier(colm_name4) & " varchar (1200)"
            oCmd2.CommandText = sSql
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2794")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the same kind of statement as fixe_table17 but adds ten columns. All ten are added
    ''' together or none are.
    ''' </summary>
    Public Sub fixe_table20(ByVal table_name As String, colm_name1 As String, colm_name2 As String, colm_name3 As String, colm_name4 As String, colm_name5 As String, colm_name6 As String, colm_name7 As String, colm_name8 As String, colm_name9 As String, colm_name10 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        ' As in fixe_table17, a failed open escapes the Try and reaches the caller.
        oCmd.Connection.Open()
        Try
            Dim sSql As String = "ALTER TABLE " & QuoteIdentifier(table_name) & " ADD " & QuoteIdentifier(colm_name1) & " varchar (1200)," & QuoteIdentifier(colm_name2) & " varchar (1200)," & QuoteIdentifier(colm_name3) & " varchar (1200)," & QuoteIdentifier(colm_name4) & " varchar (1200)," & QuoteIdentifier(colm_name5) & " varchar (1200)," & QuoteIdentifier(colm_name6) & " varchar (1200)," & QuoteIdentifier(colm_name7) & " varchar (1200)," & QuoteIdentifier(colm_name8) & " varchar (1200)," & QuoteIdentifier(colm_name9) & " varchar (1200)," & QuoteIdentifier(colm_name10) & " varchar (1200)"
            oCmd2.CommandText = sSql
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown only while tahdith_new is False; otherwise it is dropped without
            ' any trace. In both cases the caller is not told.
            If Not tahdith_new Then MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2949")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works like fixe_table20 for any number of names: one statement adds every name in
    ''' colm_names as a varchar (1200) column, all of them or none.
    ''' </summary>
    Public Sub fixe_table22(ByVal table_name As String, ByVal ParamArray colm_names() As String)
        ' Like the fixed-count versions, it replaces the shared oCmd and works on its fresh
        ' connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' The table name and the column names below are placed into the statement text exactly
            ' as given.
            Dim sSql As String = "ALTER TABLE " & table_name & " ADD "
            For c As Integer = 0 To colm_names.Length - 1
                ' A comma goes before every name after the first. For example, ("T","a","b") gives
                ' ALTER TABLE T ADD a varchar (1200),b varchar (1200). With no names, the text
                ' ends right after ADD, the server rejects it, and the Catch below handles it.
                If c > 0 Then sSql &= ","
                sSql &= colm_names(c) & " varchar (1200)"
            Next
            oCmd2.CommandText = sSql
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' Uses the same tahdith_new check and the same message code as fixe_table20.
            If Not tahdith_new Then MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2949")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds exactly the statement of fixe_table20. Unlike it, this method always shows its error,
    ''' under its own code.
    ''' </summary>
    Public Sub fixe_table23(ByVal table_name As String, colm_name1 As String, colm_name2 As String, colm_name3 As String, colm_name4 As String, colm_name5 As String, colm_name6 As String, colm_name7 As String, colm_name8 As String, colm_name9 As String, colm_name10 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            Dim sSql As String = "ALTER TABLE " & QuoteIdentifier(table_name) & " ADD " & QuoteIdentifier(colm_name1) & " varchar (1200)," & QuoteIdentifier(colm_name2) & " varchar (1200)," & QuoteIdentifier(colm_name3) & " varchar (1200)," & QuoteIdentifier(colm_name4) & " varchar (1200)," & QuoteIdentifier(colm_name5) & " varchar (1200)," & QuoteIdentifier(colm_name6) & " varchar (1200)," & QuoteIdentifier(colm_name7) & " varchar (1200)," & QuoteIdentifier(colm_name8) & " varchar (1200)," & QuoteIdentifier(colm_name9) & " varchar (1200)," & QuoteIdentifier(colm_name10) & " varchar (1200)"
            oCmd2.CommandText = sSql
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3001")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates an item table with typed columns: an identity serial key, text number and name
    ''' columns, int flags and limits, decimal (18,9) price and conversion columns, and trem1 to
    ''' trem20 text columns. It does not make its own command. oCmd must already hold a connection
    ''' from an earlier call; otherwise an exception is raised before the Try and reaches the
    ''' caller.
    ''' </summary>
    Public Sub insert_table4(ByVal table_name As String)
        ' Only the ByVal copy is replaced by the bracketed name, so the caller's own variable
        ' keeps its original text.
        table_name = QuoteIdentifier(table_name)
        '##**A_ITEMS
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        ' A SqlConnection that an earlier Finally has closed can be opened again, so reusing
        ' oCmd.Connection works as long as it is not still open at this point.
        oCmd.Connection.Open()
        Try
            ' CREATE TABLE fails if a table with this name already exists. The error goes to the
            ' message box, and the existing table is left unchanged.
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,mnumber varchar (20) not null, mname varchar (350) not null, mprime varchar (350), mcom varchar (350) not null, mfraction varchar (100) not null, flength int not null, mchek int not null, unite1 varchar (20) not null, unite2 varchar (20), sub1 varchar (20), unite3 varchar (20), sub2 varchar (20), pricing int, pro_kind int, pro1 decimal (18,9), pro2 decimal (18,9), pro3 decimal (18,9), pro4 decimal (18,9), pro5 decimal (18,9), pro6 decimal (18,9), use_kind int,conk1 decimal (18,9),grok1 decimal (18,9),sailk1 decimal (18,9),conk2 decimal (18,9),grok2 decimal (18,9),sailk2 decimal (18,9),conk3 decimal (18,9),grok3 decimal (18,9),sailk3 decimal (18,9),conk4 decimal (18,9),grok4 decimal (18,9),sailk4 decimal (18,9),conk5 decimal (18,9),grok5 decimal (18,9),sailk5 decimal (18,9),conk6 decimal (18,9),grok6 decimal (18,9),sailk6 decimal (18,9), ulimit int, llimit int, discount varchar (5), last_mer varchar (100),cos_num decimal (18,9), photo varchar (300), mod varchar (350), size varchar (150), color varchar (50), from_in varchar (300), shr varchar (500), note varchar (500),trem1 varchar (350),trem2 varchar (350),trem3 varchar (350),trem4 varchar (350),trem5 varchar (350),trem6 varchar (350),trem7 varchar (350),trem8 varchar (350),trem9 varchar (350),trem10 varchar (350),trem11 varchar (350),trem12 varchar (350),trem13 varchar (350),trem14 varchar (350),trem15 varchar (350),trem16 varchar (350),trem17 varchar (350),trem18 varchar (350),trem19 varchar (350),trem20 varchar (350))"
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1673")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same column names as insert_table4, but every column is varchar (350), apart from
    ''' shr and note at varchar (500). Numbers are therefore stored as text. Unlike insert_table4,
    ''' it creates its own command and connection first.
    ''' </summary>
    Public Sub insert_table5(ByVal table_name As String)
        table_name = QuoteIdentifier(table_name)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        '##**A_ITEMS
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,mnumber varchar (350) not null, mname varchar (350) not null, mprime varchar (350), mcom varchar (350) not null, mfraction varchar (350) not null, flength varchar (350) not null, mchek varchar (350) not null, unite1 varchar (350) not null, unite2 varchar (350), sub1 varchar (350), unite3 varchar (350), sub2 varchar (350), pricing varchar (350), pro_kind varchar (350), pro1 varchar (350), pro2 varchar (350), pro3 varchar (350), pro4 varchar (350), pro5 varchar (350), pro6 varchar (350) ,use_kind varchar (350) ,conk1 varchar (350) ,grok1 varchar (350) ,sailk1 varchar (350) ,conk2 varchar (350) ,grok2 varchar (350) ,sailk2 varchar (350) ,conk3 varchar (350) ,grok3 varchar (350) ,sailk3 varchar (350) ,conk4 varchar (350) ,grok4 varchar (350) ,sailk4 varchar (350) ,conk5 varchar (350) ,grok5 varchar (350) ,sailk5 varchar (350) ,conk6 varchar (350) ,grok6 varchar (350) ,sailk6 varchar (350) ,ulimit varchar (350) ,llimit varchar (350) ,discount varchar (350) ,last_mer varchar (350 ) ,cos_num varchar (350) ,photo varchar (350) ,mod varchar (350) ,size varchar (350), color varchar (350), from_in varchar (350), shr varchar (500), note varchar (500),trem1 varchar (350),trem2 varchar (350),trem3 varchar (350),trem4 varchar (350),trem5 varchar (350),trem6 varchar (350),trem7 varchar (350),trem8 varchar (350),trem9 varchar (350),trem10 varchar (350),trem11 varchar (350),trem12 varchar (350),trem13 varchar (350),trem14 varchar (350),trem15 varchar (350),trem16 varchar (350),trem17 varchar (350),trem18 varchar (350),trem19 varchar (350),trem20 varchar (350))"
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1632")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same layout again, with every column varchar (1200) and the trem columns extended to trem50.
    ''' It makes its own connection.
    ''' </summary>
    Public Sub insert_table51(ByVal table_name As String)
        table_name = QuoteIdentifier(table_name)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        '##**A_ITEMS
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' The not null marks match insert_table5, so mnumber, mname, mcom, mfraction, flength,
            ' mchek and unite1 must be supplied for each row.
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,mnumber varchar (1200) not null, mname varchar (1200) not null, mprime varchar (1200), mcom varchar (1200) not null, mfraction varchar (1200) not null, flength varchar (1200) not null, mchek varchar (1200) not null, unite1 varchar (1200) not null, unite2 varchar (1200), sub1 varchar (1200), unite3 varchar (1200), sub2 varchar (1200), pricing varchar (1200), pro_kind varchar (1200), pro1 varchar (1200), pro2 varchar (1200), pro3 varchar (1200), pro4 varchar (1200), pro5 varchar (1200), pro6 varchar (1200) ,use_kind varchar (1200) ,conk1 varchar (1200) ,grok1 varchar (1200) ,sailk1 varchar (1200) ,conk2 varchar (1200) ,grok2 varchar (1200) ,sailk2 varchar (1200) ,conk3 varchar (1200) ,grok3 varchar (1200) ,sailk3 varchar (1200) ,conk4 varchar (1200) ,grok4 varchar (1200) ,sailk4 varchar (1200) ,conk5 varchar (1200) ,grok5 varchar (1200) ,sailk5 varchar (1200) ,conk6 varchar (1200) ,grok6 varchar (1200) ,sailk6 varchar (1200) ,ulimit varchar (1200) ,llimit varchar (1200) ,discount varchar (1200) ,last_mer varchar (1200) ,cos_num varchar (1200) ,photo varchar (1200) ,mod varchar (1200) ,size varchar (1200), color varchar (1200), from_in varchar (1200), shr varchar (1200), note varchar (1200),trem1 varchar (1200),trem2 varchar (1200),trem3 varchar (1200),trem4 varchar (1200),trem5 varchar (1200),trem6 varchar (1200),trem7 varchar (1200),trem8 varchar (1200),trem9 varchar (1200),trem10 varchar (1200),trem11 varchar (1200),trem12 varchar (1200),trem13 varchar (1200),trem14 varchar (1200),trem15 varchar (1200),trem16 varchar (1200),trem17 varchar (1200),trem18 varchar (1200),trem19 varchar (1200),trem20 varchar (1200),trem21 varchar (1200),trem22 varchar (1200),trem23 varchar (1200),trem24 varchar (1200),trem25 varchar (1200),trem26 varchar (1200),trem27 varchar (1200),trem28 varchar (1200),trem29 varchar (1200),trem30 varchar (1200),trem31 varchar (1200),trem32 varchar (1200),trem33 varchar (1200),trem34 varchar (1200),trem35 varchar (1200),trem36 varchar (1200),trem37 varchar (1200),trem38 varchar (1200),trem39 varchar (1200),trem40 varchar (1200),trem41 varchar (1200),trem42 varchar (1200),trem43 varchar (1200),trem44 varchar (1200),trem45 varchar (1200),trem46 varchar (1200),trem47 varchar (1200),trem48 varchar (1200),trem49 varchar (1200),trem50 varchar (1200))"
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2146")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a bill table in which every column, including amounts, prices and the date, is
    ''' varchar(MAX), followed by mat1 to mat20. The not null marks decide which fields each
    ''' inserted row must supply.
    ''' </summary>
    Public Sub insert_table6(ByVal table_name As String)
        table_name = QuoteIdentifier(table_name)
        '##**B_BILL
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar(MAX) not null,acount varchar(MAX) not null,material varchar(MAX) not null,amo1 varchar(MAX),ppu1 varchar(MAX),sum1 varchar(MAX),amo2 varchar(MAX),ppu2 varchar(MAX),sum2 varchar(MAX),amo3 varchar(MAX),ppu3 varchar(MAX),sum3 varchar(MAX),amo4 varchar(MAX),ppu4 varchar(MAX),sum4 varchar(MAX),amo5 varchar(MAX),ppu5 varchar(MAX),sum5 varchar(MAX),amo6 varchar(MAX),ppu6 varchar(MAX),sum6 varchar(MAX),kind varchar(MAX),a_out varchar(MAX) not null,a_in varchar(MAX) not null,ppu varchar(MAX) not null ,s_house varchar(MAX) not null,discount varchar(MAX) not null ,c_amount varchar(MAX) not null,bdate varchar(MAX) not null,payway varchar(MAX) not null,bkind varchar(MAX) not null,price varchar(MAX) not null ,mmed varchar(MAX) not null ,declaration varchar(MAX),scubnum varchar(MAX),fdiscount varchar(MAX) not null ,diskind varchar(MAX) not null,msum varchar(MAX) not null ,profit varchar(MAX) not null ,transport varchar(MAX) not null ,place varchar(MAX),amo varchar(MAX) ,unite varchar(MAX),bname varchar(MAX),brank varchar(MAX),perprof varchar(MAX),gprof varchar(MAX),lpay varchar(MAX),lsel varchar(MAX),aco_bal varchar(MAX),opp_aco varchar(MAX),carde varchar(MAX),v_end varchar(MAX),orderz varchar(MAX),mat1 varchar(MAX),mat2 varchar(MAX),mat3 varchar(MAX),mat4 varchar(MAX),mat5 varchar(MAX),mat6 varchar(MAX),mat7 varchar(MAX),mat8 varchar(MAX),mat9 varchar(MAX),mat10 varchar(MAX),mat11 varchar(MAX),mat12 varchar(MAX),mat13 varchar(MAX),mat14 varchar(MAX),mat15 varchar(MAX),mat16 varchar(MAX),mat17 varchar(MAX),mat18 varchar(MAX),mat19 varchar(MAX),mat20 varchar(MAX))"
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1672")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates the bill layout with real types. Amounts, prices, sums and profit are decimal
    ''' (18,8); kind, diskind, brank and orderz are int; codes and the bdate text use short
    ''' varchars. It has agent, m_center, m_discount and m_tran columns that insert_table6 lacks,
    ''' and no mat columns.
    ''' </summary>
    Public Sub insert_tablebill2(ByVal table_name As String)
        table_name = QuoteIdentifier(table_name)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        '##**B_BILL
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' Short column widths here, such as bdate varchar (10) and payway varchar (5), make an
            ' insert with a longer value fail.
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar (30) not null,acount varchar (100) not null,material varchar (100) not null,amo1 decimal (18,8),ppu1 decimal (18,8),sum1 decimal (18,8),amo2 decimal (18,8),ppu2 decimal (18,8),sum2 decimal (18,8),amo3 decimal (18,8),ppu3 decimal (18,8),sum3 decimal (18,8),amo4 decimal (18,8),ppu4 decimal (18,8),sum4 decimal (18,8),amo5 decimal (18,8),ppu5 decimal (18,8),sum5 decimal (18,8),amo6 decimal (18,8),ppu6 decimal (18,8),sum6 decimal (18,8),kind int,a_out decimal (18,8) not null,a_in decimal (18,8) not null,ppu  decimal (18,8) not null ,s_house varchar (50) not null,discount decimal (18,8) not null ,c_amount decimal (18,8) not null,bdate varchar (10) not null,payway varchar (5) not null,bkind varchar (15) not null,price  decimal (18,8) not null ,mmed  decimal (18,8) not null ,declaration varchar (300),scubnum varchar (20),fdiscount decimal (18,8) not null ,diskind int not null,msum decimal (18,8) not null ,profit decimal (18,8) not null ,transport decimal (18,8) not null ,place varchar (50),amo decimal (18,8) ,unite varchar (15),bname varchar (50),brank int,perprof varchar (20),gprof varchar (20),lpay varchar (20),lsel varchar (20),aco_bal varchar (20),opp_aco varchar (100),carde varchar(MAX),agent varchar (100),m_center varchar (100),m_discount varchar (100),m_tran varchar (100),v_end varchar (10), orderz int)"
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' A failure here shows no message, because the catch is empty.
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a small item table in which every column except the key may be null. Like
    ''' insert_table4, it needs oCmd to already hold a connection.
    ''' </summary>
    Public Sub insert_table58(ByVal table_name As String)
        table_name = QuoteIdentifier(table_name)
        '##**SITEMS
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' The error title here is shared with insert_table59 and insert_table60, so the
            ' message alone does not show which of the three failed.
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,snumber varchar (50),sname varchar (100),sprim varchar (150),scom varchar (150),sfraction varchar (50),flength int,schek int,cost_cen varchar (150),cost_cen3 varchar (50),cost_cen4 varchar (50), stor_in varchar (50),stor_out varchar (50))"
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Errortable9")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a material list table whose key column is named serial1, not serial, with text
    ''' columns t1 and t2. It also opens the connection already held by oCmd.
    ''' </summary>
    Public Sub insert_table59(ByVal table_name As String)
        table_name = QuoteIdentifier(table_name)
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' amo is int here, while insert_table60 stores amo as varchar (10).
            oCmd2.CommandText = "create table " & table_name & "(serial1 int not null Identity (1,1) primary key,material varchar (300),amo int,unt varchar (50),t1 varchar (50),t2 varchar (50))"
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Errortable9")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a material table with text columns for amount, unit, price and total, plus place and
    ''' place1 to place19, which makes twenty place columns. It uses the existing oCmd connection
    ''' like insert_table58.
    ''' </summary>
    Public Sub insert_table60(ByVal table_name As String)
        table_name = QuoteIdentifier(table_name)
        '##**SITEMS
        Dim oCmd2 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' The line continuation joins the two literals into one CREATE TABLE statement before
            ' it is sent.
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, " & _
" material varchar (100), amo  varchar (10),unite  varchar (50), place varchar (50), pricing varchar (20),sumprice varchar (20), place1 varchar (50), place2 varchar (50), place3 varchar (50), place4 varchar (50), place5 varchar (50), place6 varchar (50), place7 varchar (50), place8 varchar (50), place9 varchar (50), place10 varchar (50), place11 varchar (50), place12 varchar (50), place13 varchar (50), place14 varchar (50), place15 varchar (50), place16 varchar (50), place17 varchar (50), place18 varchar (50), place19 varchar (50)) "
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Errortable9")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
#End Region

End Module
