' Creates fixed-layout SQL Server tables and inserts, updates and deletes rows in them over three
' connection strings, CSUD, CSLSD and CSSSD. Each method builds a fresh SqlConnection and hangs it
' on one of the form's command fields (oCmd, oCmd_CSLSD or oCmd_CSLSSSD). It runs a single
' statement through a second SqlCommand on that connection and closes the connection in Finally.
' Table and column names go through QuoteSqlName and are spliced into the SQL text as bracketed
' identifiers, while row data is always bound as parameters. Inserts carry no column list, and
' updates find their row by the serial identity column that each create-table method here defines.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Data.Sql
Imports System.IO
Imports Microsoft.Win32
Imports System.Net.Mail
Imports zxing
Imports zxing.QrCode
Imports System.Drawing.Imaging
Imports QRCoder
Imports DesktopSerialIO
Imports System.Security
Imports System.Security.Cryptography
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports Ziv.Filters.ImageFilter
Imports AxSHDocVw
Imports Microsoft.ReportingServices.ReportRendering
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
Imports System.Threading.Thread

Imports AForge.Video
Imports AForge.Video.DirectShow
Imports zxing.Common
Imports System.Drawing.Printing
Imports System.Data.SqlTypes
Imports System.Management
Imports System.Net.WebRequestMethods
Imports File = System.IO.File
Imports System.Security.Policy
Imports JbsaPrintDataGridView

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Turns a possibly dotted SQL name into bracket-quoted identifiers, one per dot-separated
    ''' part, so table and column names can be spliced into SQL text where parameters are not
    ''' allowed. Example: "dbo.my]tab" becomes "[dbo].[my]]tab]", and an already quoted "[Sales]"
    ''' stays "[Sales]" rather than growing extra brackets.
    ''' </summary>
    Private Shared Function QuoteSqlName(ByVal name As String) As String
        ' A Nothing name is handed back unchanged instead of being quoted.
        If name Is Nothing Then Return name
        ' Splits at every dot so each part of a schema-qualified name such as "dbo.T" is quoted on
        ' its own.
        Dim parts() As String = name.Split("."c)
        For i As Integer = 0 To parts.Length - 1
            ' Spaces around each part are dropped, so " dbo . T " comes out as "[dbo].[T]".
            Dim part As String = parts(i).Trim()
            ' Undoes existing bracket quoting first: the outer brackets are removed and any
            ' doubled "]]" is turned back into "]", so the rewrap below does not quote twice.
            ' Example: "[a]]b]" unwraps to "a]b".
            If part.Length >= 2 AndAlso part.StartsWith("[") AndAlso part.EndsWith("]") Then
                part = part.Substring(1, part.Length - 2).Replace("]]", "]")
            End If
            ' Wraps the part in brackets and doubles every "]" inside it, which is how SQL Server
            ' escapes a closing bracket in a delimited identifier. "a]b" becomes "[a]]b]".
            parts(i) = "[" & part.Replace("]", "]]") & "]"
        Next
        ' Rejoins the parts with dots so multi-part names keep their structure.
        Return String.Join(".", parts)
    End Function

    ''' <summary>
    ''' Creates the named table on CSUD with an identity primary key serial that starts at 1 and
    ''' steps by 1, followed by thirty NOT NULL varchar(350) columns dug1 to dug30. None of the data
    ''' columns has a default, so every insert into this table must supply all thirty values.
    ''' </summary>
    Public Sub insert_table2215(ByVal table_name As String)
        ' The table name is quoted up front because a CREATE TABLE statement cannot take its name
        ' as a parameter.
        table_name = QuoteSqlName(table_name)
        ' The shared oCmd field is replaced on every call. Only its Connection is used; the
        ' statement itself runs through strSQL, which is bound to that same connection.
        oCmd = New System.Data.SqlClient.SqlCommand
        ' A new SqlConnection is made from the CSUD string on each call. With ADO.NET connection
        ' pooling, Close hands it back to the pool.
        oCmd.Connection = New SqlConnection(CSUD)
        ' strSQL starts with empty text, and the CREATE statement is assigned only after Open.
        Dim strSQL As New SqlCommand("", oCmd.Connection)
        Try
            ' Open sits inside Try, so an unreachable server or a bad connection string is caught
            ' and Finally still runs.
            oCmd.Connection.Open()
            strSQL.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,dug1 varchar (350) not null,dug2 varchar (350) not null,dug3 varchar (350) not null,dug4  varchar (350) not null,dug5 varchar (350) not null ,dug6 varchar (350) not null,dug7 varchar (350) not null,dug8 varchar (350) not null,dug9 varchar (350) not null,dug10 varchar (350) not null,dug11 varchar (350) not null,dug12 varchar (350) not null,dug13 varchar (350) not null,dug14  varchar (350) not null,dug15 varchar (350) not null ,dug16 varchar (350) not null,dug17 varchar (350) not null,dug18 varchar (350) not null,dug19 varchar (350) not null,dug20 varchar (350) not null,dug21 varchar (350) not null,dug22 varchar (350) not null,dug23 varchar (350) not null,dug24 varchar (350) not null,dug25 varchar (350) not null ,dug26 varchar (350) not null,dug27 varchar (350) not null,dug28 varchar (350) not null,dug29 varchar (350) not null,dug30 varchar (350) not null)"
            ' Runs the DDL; the returned row count is ignored.
            strSQL.ExecuteNonQuery()
        Catch ex As Exception
            ' Any failure, including a table that already exists, is shown to the user with the
            ' exception text and tag A1135 and is not rethrown, so the caller cannot tell success
            ' from failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Orion Apps - A1135")
        Finally
            ' Runs on both the success and the failure path; calling Close on a connection that
            ' never opened raises no error.
            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row of twelve strings into the named table on CSUD. With no column list, SQL
    ''' Server matches the values by position to the table's columns, skipping the identity column,
    ''' so the table needs exactly twelve other columns in that order.
    ''' </summary>
    Public Sub insert_record7(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)

        ' Follows the same pattern as the table builders: oCmd is reassigned and only lends its
        ' connection to strSQL.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The table name is quoted text, while the data stays in parameters @t1 to @t12.
            strSQL.CommandText = "insert into " & QuoteSqlName(table_name) & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12}
            ' values(i) binds to @t(i+1), so t1 goes to @t1 and t12 to @t12. AddWithValue infers
            ' the type from the .NET String, so each value is sent as nvarchar and SQL Server
            ' converts it to the column's type.
            For i As Integer = 0 To values.Length - 1
                strSQL.Parameters.AddWithValue("@t" & (i + 1), values(i))
            Next

            strSQL.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are shown with tag A1197 and are not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Orion Apps - A1197")
        Finally
            oCmd.Connection.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Deletes every row of the named table on CSLSD whose column, named by t1, equals the value
    ''' t2; all matching rows go, not just one. Example: t1 = "serial" and t2 = "5" removes the row
    ''' with serial 5, after SQL Server converts the nvarchar parameter to int.
    ''' </summary>
    Public Sub delet_record25(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        ' oCmd_CSLSD is the field shared by the CSLSD methods; each call replaces it with a fresh
        ' command and connection.
        oCmd_CSLSD = New SqlCommand
        oCmd_CSLSD.Connection = New SqlConnection(CSLSD)
        Try
            oCmd_CSLSD.Connection.Open()
            ' A column name cannot be a parameter, so it is bracket-quoted like the table name;
            ' only the value being compared is parameterized.
            Dim myS1 As String = "delete from " & QuoteSqlName(table_name) & " where " & QuoteSqlName(t1) & " = @t2 "
            ' mycmd2 is a separate command on the same connection. The field only carries that
            ' connection.
            Dim mycmd2 As New SqlCommand(myS1, oCmd_CSLSD.Connection)
            mycmd2.Parameters.AddWithValue("@t2", t2)
            ' Any exception is discarded by the empty Catch, so a failed delete looks the same to
            ' the caller as one that matched no rows.
            mycmd2.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd_CSLSD.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Updates the single row whose serial equals seer in the named table on CSLSD. The 120 string
    ''' arguments are sixty column/value pairs: each odd-numbered argument names a column and the
    ''' even-numbered argument after it holds the new value, so t1/t2 is the first assignment and
    ''' t119/t120 the last.
    ''' </summary>
    Public Sub update_record25(ByVal table_name As String, ByVal seer As Integer, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String)

        oCmd_CSLSD = New SqlCommand
        oCmd_CSLSD.Connection = New SqlConnection(CSLSD)


        ' Collects the odd-numbered arguments, which are the column names, in pair order.
        Dim names() As String = {t1, t3, t5, t7, t9, t11, t13, t15, t17, t19, t21, t23, t25, t27, t29, t31, t33, t35, t37, t39, t41, t43, t45, t47, t49, t51, t53, t55, t57, t59, t61, t63, t65, t67, t69, t71, t73, t75, t77, t79, t81, t83, t85, t87, t89, t91, t93, t95, t97, t99, t101, t103, t105, t107, t109, t111, t113, t115, t117, t119}
        Dim s As String = "update " & QuoteSqlName(table_name) & " set "
        ' Builds "[c1] = @t2,[c2] = @t4,..." with commas only between assignments. Each parameter
        ' is named after its value's even argument number: i = 0 gives @t2 and i = 59 gives @t120.
        ' All sixty assignments are always emitted, so every pair must name a real column, and no
        ' column may appear twice, because SQL Server rejects a column set more than once in one
        ' SET clause.
        For i As Integer = 0 To names.Length - 1
            If i > 0 Then s &= ","
            s &= QuoteSqlName(names(i)) & " = @t" & (i * 2 + 2)
        Next
        ' serial is the identity key that each create-table method here defines. seer is bound as
        ' an integer; a serial that matches no row updates nothing and raises no error.
        s &= " where serial = @seer "
        ' The command is built on a closed connection; it only needs to be open when it executes.
        Dim mycmd2 As New SqlCommand(s, oCmd_CSLSD.Connection)
        ' Collects the even-numbered arguments, which are the values, in the same pair order as
        ' names, so names(i) and values(i) form one assignment.
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52, t54, t56, t58, t60, t62, t64, t66, t68, t70, t72, t74, t76, t78, t80, t82, t84, t86, t88, t90, t92, t94, t96, t98, t100, t102, t104, t106, t108, t110, t112, t114, t116, t118, t120}
        For i As Integer = 0 To values.Length - 1
            ' Uses the same i*2+2 numbering as the SET text, which is the only link between each
            ' value and its column.
            mycmd2.Parameters.AddWithValue("@t" & (i * 2 + 2), values(i))
        Next
        mycmd2.Parameters.AddWithValue("@seer", seer)
        ' Only Open and Execute are inside Try, and any exception there is silently dropped.
        Try
            oCmd_CSLSD.Connection.Open()
            mycmd2.ExecuteNonQuery()

        Catch ex As Exception
        Finally
            oCmd_CSLSD.Connection.Close()

        End Try

    End Sub

    Public Sub update_record251(ByVal table_name As String, ByVal seer As Integer, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String)

        oCmd_CSLSSSD = New SqlCommand
        oCmd_CSLSSSD.Connection = New SqlConnection(CSSSD)


        Dim names() As String = {t1, t3, t5, t7, t9, t11, t13, t15, t17, t19, t21, t23, t25, t27, t29, t31, t33, t35, t37, t39, t41, t43, t45, t47, t49, t51, t53, t55, t57, t59, t61, t63, t65, t67, t69, t71, t73, t75, t77, t79, t81, t83, t85, t87, t89, t91, t93, t95, t97, t99, t101, t103, t105, t107, t109, t111, t113, t115, t117, t119}
        Dim s As String = "update " & QuoteSqlName(table_name) & " set "
        For i As Integer = 0 To names.Length - 1
            If i > 0 Then s &= ","
            s &= QuoteSqlName(names(i)) & " = @t" & (i * 2 + 2)
        Next
        s &= " where serial = @seer "
        ' Binding the command to the field's connection is what sends this update to CSSSD rather
        ' than CSLSD.
        Dim mycmd2 As New SqlCommand(s, oCmd_CSLSSSD.Connection)
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52, t54, t56, t58, t60, t62, t64, t66, t68, t70, t72, t74, t76, t78, t80, t82, t84, t86, t88, t90, t92, t94, t96, t98, t100, t102, t104, t106, t108, t110, t112, t114, t116, t118, t120}
        For i As Integer = 0 To values.Length - 1
            mycmd2.Parameters.AddWithValue("@t" & (i * 2 + 2), values(i))
        Next
        mycmd2.Parameters.AddWithValue("@seer", seer)
        ' A failure is swallowed here as well, and the caller gets no signal.
        Try
            oCmd_CSLSSSD.Connection.Open()
            mycmd2.ExecuteNonQuery()

        Catch ex As Exception
        Finally
            oCmd_CSLSSSD.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row of sixty strings into the named table on CSLSD, with no column list. The
    ''' values bind by position to the table's non-identity columns, so the table must have exactly
    ''' sixty such columns in matching order.
    ''' </summary>
    Public Sub insert_record25(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String)

        oCmd_CSLSD = New SqlCommand
        oCmd_CSLSD.Connection = New SqlConnection(CSLSD)
        Dim strSQL As New SqlCommand("", oCmd_CSLSD.Connection)
        table_name = QuoteSqlName(table_name)
        Try
            oCmd_CSLSD.Connection.Open()
            ' The placeholders @t1 to @t60 must stay in step with the sixty-element values array,
            ' because each parameter is bound by name.
            strSQL.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35,@t36,@t37,@t38,@t39,@t40,@t41,@t42,@t43,@t44,@t45,@t46,@t47,@t48,@t49,@t50,@t51,@t52,@t53,@t54,@t55,@t56,@t57,@t58,@t59,@t60 )"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60}
            ' values(i) binds to @t(i+1): values(0) goes to @t1 and values(59) to @t60.
            For i As Integer = 0 To values.Length - 1
                strSQL.Parameters.AddWithValue("@t" & (i + 1), values(i))
            Next
            ' A failed insert is discarded by the empty Catch that follows.
            strSQL.ExecuteNonQuery()

        Catch ex As Exception
        Finally
            oCmd_CSLSD.Connection.Close()

        End Try


    End Sub
    ''' <summary>
    ''' Does the same positional sixty-value insert as insert_record25, run against CSSSD through
    ''' the oCmd_CSLSSSD field.
    ''' </summary>
    Public Sub insert_record251(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String)
        oCmd_CSLSSSD = New SqlCommand
        oCmd_CSLSSSD.Connection = New SqlConnection(CSSSD)
        Dim strSQL As New SqlCommand("", oCmd_CSLSSSD.Connection)
        table_name = QuoteSqlName(table_name)
        Try
            oCmd_CSLSSSD.Connection.Open()
            strSQL.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35,@t36,@t37,@t38,@t39,@t40,@t41,@t42,@t43,@t44,@t45,@t46,@t47,@t48,@t49,@t50,@t51,@t52,@t53,@t54,@t55,@t56,@t57,@t58,@t59,@t60)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60}
            For i As Integer = 0 To values.Length - 1
                strSQL.Parameters.AddWithValue("@t" & (i + 1), values(i))
            Next
            ' Errors are discarded silently here too.
            strSQL.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd_CSLSSSD.Connection.Close()

        End Try


    End Sub
    ''' <summary>
    ''' Creates a table on CSUD with the serial identity key and twenty-six further columns, all
    ''' nullable: bnumber and orderz are int, and the other twenty-four are varchar(600). A
    ''' positional insert into this table therefore needs twenty-six values, and any string sent to
    ''' bnumber or orderz must convert to a whole number.
    ''' </summary>
    Public Sub insert_table3(ByVal table_name As String)
        table_name = QuoteSqlName(table_name)
        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            strSQL.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber int,acount varchar(600),bkind varchar(600),dedate varchar(600),declaration varchar(600),payway varchar(600),scubnum varchar(600),price varchar(600),discount varchar(600),transport varchar(600),pronet varchar(600),ppercent varchar(600),pro varchar(600),carde varchar(600),agent varchar(600), orderz  int, pro1 varchar(600), pro2 varchar(600), pro3 varchar(600), pro4 varchar(600), pro5 varchar(600), pro6 varchar(600), pro7 varchar(600), pro8 varchar(600), pro9 varchar(600), pro10 varchar(600))"
            strSQL.ExecuteNonQuery()
        Catch ex As Exception
            ' Failures are reported with tag A1198 and not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Orion Apps - A1198")
        Finally
            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Creates a table on CSUD with the serial identity key and nullable columns that are all
    ''' varchar(MAX) except trea10, which is int. varchar(MAX) holds values up to 2 GB, so these
    ''' text columns have no fixed width limit, but a string parameter aimed at trea10 must convert
    ''' to an integer.
    ''' </summary>
    Public Sub insert_table5(ByVal table_name As String)
        table_name = QuoteSqlName(table_name)
        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            strSQL.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,anumber varchar(MAX), aname varchar(MAX), aprim varchar(MAX),aend varchar(MAX), acom varchar(MAX), fraction varchar(MAX), flength varchar(MAX), tdate varchar(MAX), cchek varchar(MAX), firm varchar(MAX), head varchar(MAX), emp1 varchar(MAX), emp2 varchar(MAX), phon1 varchar(MAX), phon2 varchar(MAX), phon3 varchar(MAX), phon4 varchar(MAX), fax1 varchar(MAX), fax2 varchar(MAX), mob1 varchar(MAX), mob2 varchar(MAX), mob3 varchar(MAX), depo varchar(MAX), credeb varchar(MAX),trea1 varchar(MAX),trea2 varchar(MAX),trea3 varchar(MAX),trea4 varchar(MAX),trea5 varchar(MAX),trea6 varchar(MAX),trea7 varchar(MAX),trea8 varchar(MAX),trea9 varchar(MAX),trea10 int,trea11 varchar(MAX),trea12 varchar(MAX),trea13 varchar(MAX),trea14 varchar(MAX),trea15 varchar(MAX),trea16 varchar(MAX),trea17 varchar(MAX),trea18 varchar(MAX),trea19 varchar(MAX),trea20 varchar(MAX),trea21 varchar(MAX),trea22 varchar(MAX),trea23 varchar(MAX),trea24 varchar(MAX),trea25 varchar(MAX),trea26 varchar(MAX),trea27 varchar(MAX),trea28 varchar(MAX),trea29 varchar(MAX),trea30 varchar(MAX))"
            strSQL.ExecuteNonQuery()
        Catch ex As Exception
            ' Failures are reported with tag A1200 and not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Orion Apps - A1200")
        Finally
            oCmd.Connection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Creates a wide table on CSUD with the serial identity key plus 210 nullable varchar(1200)
    ''' columns. Names are zero-padded only from taa01 to taa09 and then run unpadded from taa10 to
    ''' taa210, so code that builds these names by number must pad only values below 10.
    ''' </summary>
    Public Sub insert_table_car(ByVal table_name As String)
        table_name = QuoteSqlName(table_name)
        ' Uses the same connection pattern as the other table builders, replacing the shared oCmd
        ' on each call.
        oCmd = New System.Data.SqlClient.SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            strSQL.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) ,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200), taa101 varchar (1200) ,taa102 varchar (1200) ,taa103 varchar (1200) ,taa104 varchar (1200),taa105 varchar (1200),taa106 varchar (1200),taa107 varchar (1200),taa108 varchar (1200),taa109 varchar (1200),taa110 varchar (1200),taa111 varchar (1200),taa112 varchar (1200),taa113 varchar (1200),taa114 varchar (1200),taa115 varchar (1200),taa116 varchar (1200),taa117 varchar (1200),taa118 varchar (1200),taa119 varchar (1200),taa120 varchar (1200),taa121 varchar (1200),taa122 varchar (1200),taa123 varchar (1200) ,taa124 varchar (1200) ,taa125 varchar (1200)  ,taa126 varchar (1200) ,taa127 varchar (1200)  ,taa128 varchar (1200) ,taa129 varchar (1200) ,taa130 varchar (1200) ,taa131 varchar (1200) ,taa132 varchar (1200)  ,taa133 varchar (1200)  ,taa134 varchar (1200),taa135 varchar (1200),taa136 varchar (1200)  ,taa137 varchar (1200) ,taa138 varchar (1200)  ,taa139 varchar (1200)  ,taa140 varchar (1200)  ,taa141 varchar (1200),taa142 varchar (1200) , taa143 varchar (1200),taa144 varchar (1200),taa145 varchar (1200),taa146 varchar (1200),taa147 varchar (1200),taa148 varchar (1200),taa149 varchar (1200),taa150 varchar (1200), taa151 varchar (1200) ,taa152 varchar (1200) ,taa153 varchar (1200) ,taa154 varchar (1200),taa155 varchar (1200),taa156 varchar (1200),taa157 varchar (1200),taa158 varchar (1200),taa159 varchar (1200),taa160 varchar (1200),taa161 varchar (1200),taa162 varchar (1200),taa163 varchar (1200),taa164 varchar (1200),taa165 varchar (1200),taa166 varchar (1200),taa167 varchar (1200),taa168 varchar (1200),taa169 varchar (1200),taa170 varchar (1200),taa171 varchar (1200),taa172 varchar (1200),taa173 varchar (1200) ,taa174 varchar (1200) ,taa175 varchar (1200)  ,taa176 varchar (1200) ,taa177 varchar (1200)  ,taa178 varchar (1200) ,taa179 varchar (1200) ,taa180 varchar (1200) ,taa181 varchar (1200) ,taa182 varchar (1200)  ,taa183 varchar (1200)  ,taa184 varchar (1200),taa185 varchar (1200),taa186 varchar (1200)  ,taa187 varchar (1200) ,taa188 varchar (1200)  ,taa189 varchar (1200)  ,taa190 varchar (1200)  ,taa191 varchar (1200),taa192 varchar (1200) , taa193 varchar (1200),taa194 varchar (1200),taa195 varchar (1200),taa196 varchar (1200),taa197 varchar (1200),taa198 varchar (1200),taa199 varchar (1200),taa200 varchar (1200),taa201 varchar (1200),taa202 varchar (1200),taa203 varchar (1200),taa204 varchar (1200),taa205 varchar (1200),taa206 varchar (1200),taa207 varchar (1200),taa208 varchar (1200),taa209 varchar (1200),taa210 varchar (1200))"
            strSQL.ExecuteNonQuery()
        Catch ex As Exception
            ' Failures are reported with tag A2277 and not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Orion Apps - A2277")
        Finally
            ' Runs on both paths and returns the connection to the pool.
            oCmd.Connection.Close()

        End Try

    End Sub


End Class
