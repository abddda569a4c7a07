' Creates SQL Server tables of several fixed layouts and inserts single rows into them, all
' through the connection held by the module-level oCmd. Each method runs one command on a separate
' SqlCommand bound to that connection, opening it first and closing it in Finally. Callers must
' therefore hand over a closed connection, and they get it back closed. Table names cannot be
' parameters, so they are concatenated into the SQL after passing through QuoteTableName, while
' row values travel as @p1..@pN parameters. insert_table228tm and insert_billxn replace oCmd with
' a fresh command and a connection built from CSUD, and every later call in the module then uses
' that connection.
Imports System.Data.SqlClient

Partial Module Module3
    ''' <summary>
    ''' Creates a table with an identity primary key serial, then eight text columns and place1 to
    ''' place25, all varchar(MAX). If a table of that name already exists, CREATE TABLE fails and
    ''' the error is shown in a message box rather than thrown.
    ''' </summary>
    Public Sub insert_table601(ByVal table_name As String)
        table_name = QuoteTableName(table_name)
        Dim oComm As New SqlCommand("", oCmd.Connection)
        ' Open runs before Try, so a failure to open propagates to the caller and the Finally
        ' close is skipped. Open also throws if the shared connection was left open, which is why
        ' every method here closes it.
        oCmd.Connection.Open()
        Try
            oComm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, numb varchar(MAX),name varchar(MAX), material varchar(MAX), amo varchar(MAX),unite varchar(MAX), place varchar(MAX), pricing varchar(MAX),sumprice varchar(MAX), place1 varchar(MAX), place2 varchar(MAX), place3 varchar(MAX), place4 varchar(MAX), place5 varchar(MAX), place6 varchar(MAX), place7 varchar(MAX), place8 varchar(MAX), place9 varchar(MAX), place10 varchar(MAX), place11 varchar(MAX), place12 varchar(MAX), place13 varchar(MAX), place14 varchar(MAX), place15 varchar(MAX), place16 varchar(MAX), place17 varchar(MAX), place18 varchar(MAX), place19 varchar(MAX), place20 varchar(MAX), place21 varchar(MAX), place22 varchar(MAX), place23 varchar(MAX), place24 varchar(MAX), place25 varchar(MAX)) "
            oComm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Errortable9")
        Finally
            ' Closing here leaves the shared connection closed for the next method in this module,
            ' each of which calls Open itself.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same column layout as insert_billxn, but it keeps the current oCmd connection and reports
    ''' errors in a message box instead of discarding them.
    ''' </summary>
    Public Sub insert_tablebillx(ByVal table_name As String)
        table_name = QuoteTableName(table_name)
        Dim oComm As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' serial is an identity column, so inserts without a column list supply values only
            ' for the eleven columns after it, in this order.
            oComm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,rname varchar (150),rd varchar (50), rnumber varchar (50),declaration varchar (300),rsum varchar (50),ramo varchar (50),dedate varchar (10),rmade varchar (50),carde varchar(MAX),bname varchar (50),brank int)"
            oComm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Errortable9")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' acount, declaration, dedate and bkind are NOT NULL. The insert methods below send Nothing as
    ''' an empty string, and an empty string still satisfies these constraints.
    ''' </summary>
    Public Sub insert_tablebond2(ByVal table_name As String)
        table_name = QuoteTableName(table_name)
        Dim oComm As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oComm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar (50),credit varchar (50),acount varchar (100) not null,declaration varchar (350) not null,dedate varchar (100) not null,bnumber varchar (50),bkind varchar (50) not null,bnote varchar (350),gacount varchar (50),bal1 varchar (50),bal2 varchar (50),bname varchar (100),brank int,carde varchar(MAX),orderz int)"
            oComm.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Errortable9")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Unlike most creators here, it first replaces the module-level oCmd with a new command on a
    ''' new connection from CSUD. Subsequent calls in this module therefore run against that
    ''' connection.
    ''' </summary>
    Public Sub insert_table228tm(ByVal table_name As String)
        table_name = QuoteTableName(table_name)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim oComm As New SqlCommand("", oCmd.Connection)
        Try
            ' Open sits inside Try here, so a connection failure is caught by the Catch below
            ' instead of reaching the caller.
            oCmd.Connection.Open()
            ' After serial, only bnumber and orderz are int and every other column is
            ' varchar(MAX). These include the amo/ppu/sum triples 1 to 6 and bill1 to bill70, and
            ' many columns are NOT NULL.
            oComm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber int,acount varchar(MAX) not null,material varchar(MAX) not null,amo1 varchar(MAX),ppu1 varchar(MAX),sum1 varchar(MAX),amo2 varchar(MAX),ppu2 varchar(MAX),sum2 varchar(MAX),amo3 varchar(MAX),ppu3 varchar(MAX),sum3 varchar(MAX),amo4 varchar(MAX),ppu4 varchar(MAX),sum4 varchar(MAX),amo5 varchar(MAX),ppu5 varchar(MAX),sum5 varchar(MAX),amo6 varchar(MAX),ppu6 varchar(MAX),sum6 varchar(MAX),kind varchar(MAX),a_out varchar(MAX) not null,a_in varchar(MAX) not null,ppu varchar(MAX) not null ,s_house varchar(MAX) not null,discount varchar(MAX) not null ,c_amount varchar(MAX) not null,bdate varchar(MAX) not null,payway varchar(MAX) not null,bkind varchar(MAX) not null,price varchar(MAX) not null ,mmed varchar(MAX) not null ,declaration varchar(MAX),scubnum varchar(MAX),fdiscount varchar(MAX) not null ,diskind varchar(MAX) not null,msum varchar(MAX) not null ,profit varchar(MAX) not null ,transport varchar(MAX) not null ,place varchar(MAX),amo varchar(MAX) , unite varchar(MAX),bname varchar(MAX),brank varchar(MAX),perprof varchar(MAX),gprof varchar(MAX),lpay varchar(MAX),lsel varchar(MAX),aco_bal varchar(MAX),opp_aco varchar(MAX),carde varchar(MAX),agent varchar(MAX),m_center varchar(MAX),m_discount varchar(MAX),m_tran varchar(MAX),v_end varchar(MAX),orderz int,bill1 varchar(MAX),bill2 varchar(MAX),bill3 varchar(MAX),bill4 varchar(MAX),bill5 varchar(MAX),bill6 varchar(MAX),bill7 varchar(MAX),bill8 varchar(MAX),bill9 varchar(MAX),bill10 varchar(MAX),bill11 varchar(MAX),bill12 varchar(MAX),bill13 varchar(MAX),bill14 varchar(MAX),bill15 varchar(MAX),bill16 varchar(MAX),bill17 varchar(MAX),bill18 varchar(MAX),bill19 varchar(MAX),bill20 varchar(MAX),bill21 varchar(MAX),bill22 varchar(MAX),bill23 varchar(MAX),bill24 varchar(MAX),bill25 varchar(MAX),bill26 varchar(MAX),bill27 varchar(MAX),bill28 varchar(MAX),bill29 varchar(MAX),bill30 varchar(MAX),bill31 varchar(MAX),bill32 varchar(MAX),bill33 varchar(MAX),bill34 varchar(MAX),bill35 varchar(MAX),bill36 varchar(MAX),bill37 varchar(MAX),bill38 varchar(MAX),bill39 varchar(MAX),bill40 varchar(MAX),bill41 varchar(MAX),bill42 varchar(MAX),bill43 varchar(MAX),bill44 varchar(MAX),bill45 varchar(MAX),bill46 varchar(MAX),bill47 varchar(MAX),bill48 varchar(MAX),bill49 varchar(MAX),bill50 varchar(MAX),bill51 varchar(MAX),bill52 varchar(MAX),bill53 varchar(MAX),bill54 varchar(MAX),bill55 varchar(MAX),bill56 varchar(MAX),bill57 varchar(MAX),bill58 varchar(MAX),bill59 varchar(MAX),bill60 varchar(MAX),bill61 varchar(MAX),bill62 varchar(MAX),bill63 varchar(MAX),bill64 varchar(MAX),bill65 varchar(MAX),bill66 varchar(MAX),bill67 varchar(MAX),bill68 varchar(MAX),bill69 varchar(MAX),bill70 varchar(MAX))"
            oComm.ExecuteNonQuery()

        Catch ex As Exception
        Finally
            ' The Catch above is empty, so any error, including a duplicate table name, is
            ' discarded without notice; the connection is still closed here.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Here brank is varchar(50), whereas the billx and bond2 layouts declare brank as int.
    ''' </summary>
    Public Sub insert_tabledaily(ByVal table_name As String)
        table_name = QuoteTableName(table_name)
        Dim oComm As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' No column is NOT NULL in this layout, so an insert may leave any of them empty.
            oComm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar (50),credit varchar (50),acount1 varchar (200) ,declaration varchar (350),dedate varchar (20) ,bkind varchar (50),mony varchar (50),bname  varchar (100),brank varchar (50),carde varchar(MAX),orderz int,amo varchar (50),amla varchar (50),price varchar (50) )"

            oComm.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Errortable9")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The money columns are decimal(18,8): 18 digits in total, 8 of them after the point, which
    ''' leaves 10 before it. The other layouts here keep amounts as text.
    ''' </summary>
    Public Sub insert_tableprofit(ByVal table_name As String)
        table_name = QuoteTableName(table_name)

        Dim oComm As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oComm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar (30),acount varchar (100) not null,bkind varchar (15) not null,dedate varchar (10) not null,declaration varchar (300),payway varchar (10) not null,scubnum  varchar (20),price decimal (18,8) not null ,discount decimal (18,8) not null ,transport decimal (18,8) not null ,pronet decimal (18,8) not null ,ppercent decimal (18,8) not null,pro decimal (18,8),carde varchar(MAX),agent  varchar (100), orderz int)"
            oComm.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors show in a message box under the title "Drarador 05" rather than the
            ' "Errortable9" title the other creators use.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a small lookup layout where cnumber and cchek are int and the remaining columns are
    ''' short varchar fields.
    ''' </summary>
    Public Sub insert_tablecurrency(ByVal table_name As String)
        table_name = QuoteTableName(table_name)
        Dim oComm As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oComm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,cname varchar (50),csymbol varchar (50) ,cnumber int, unite varchar (50) , unitet varchar (50),cchek int , box varchar (150))"
            oComm.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Errortable9")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the same layout as insert_tablebillx, after swapping in a new CSUD connection as
    ''' insert_table228tm does. Open is before Try, so opening errors reach the caller, while CREATE
    ''' TABLE errors are discarded by the empty Catch.
    ''' </summary>
    Public Sub insert_billxn(ByVal table_name As String)
        table_name = QuoteTableName(table_name)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oComm As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oComm.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,rname varchar (150),rd varchar (50), rnumber varchar (50),declaration varchar (300),rsum varchar (50),ramo varchar (50),dedate varchar (10),rmade varchar (50),carde varchar(MAX),bname varchar (50),brank int)"
            oComm.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 71 values by position, with no column list. The target table must have
    ''' exactly 71 non-identity columns in the matching order, and serial is filled by the identity.
    ''' </summary>
    Public Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String)
        Dim oComm As New SqlCommand("", oCmd.Connection)
        ' Open runs before Try, so a connection that cannot open, or is already open, throws to
        ' the caller without reaching the message box.
        oCmd.Connection.Open()

        Try
            ' Collecting the arguments into one array lets a single loop build all the parameter
            ' names and values.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71}
            table_name = QuoteTableName(table_name)
            Dim names(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                ' Index i maps to @p(i+1), so t1 becomes @p1 and t71 becomes @p71, keeping
                ' parameter order equal to argument order.
                names(i) = "@p" & CStr(i + 1)
                ' If(values(i), "") turns Nothing into an empty string so every parameter carries
                ' a value. AddWithValue infers nvarchar from each string, so int or decimal
                ' columns rely on the server converting the text.
                oComm.Parameters.AddWithValue(names(i), If(values(i), ""))
            Next
            ' String.Join produces "@p1,@p2,...,@p71", giving "insert into [name] values (
            ' @p1,...,@p71)".
            oComm.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            oComm.ExecuteNonQuery()

        Catch ex As Exception
            ' Failures such as a value count that differs from the table's columns, or text that
            ' cannot convert to a numeric column, are shown to the user and not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub insert_record411(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String)
        Dim oComm As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()

        Try
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101}
            table_name = QuoteTableName(table_name)
            Dim names(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                names(i) = "@p" & CStr(i + 1)
                oComm.Parameters.AddWithValue(names(i), If(values(i), ""))
            Next
            oComm.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"

            oComm.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2149")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Inserts twelve positional values. t6 and t7 arrive as Integer and are converted with CStr,
    ''' so they are sent as text like the rest; 5, for example, is sent as "5".
    ''' </summary>
    Public Sub insert_record444(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer, ByVal t7 As Integer, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)
        Dim oComm As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()

        Try
            ' The Integer arguments can never be Nothing, so the empty-string substitution in the
            ' loop only affects the string arguments.
            Dim values() As String = {t1, t2, t3, t4, t5, CStr(t6), CStr(t7), t8, t9, t10, t11, t12}
            table_name = QuoteTableName(table_name)
            Dim names(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                names(i) = "@p" & CStr(i + 1)
                oComm.Parameters.AddWithValue(names(i), If(values(i), ""))
            Next
            oComm.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"

            oComm.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Inserts eleven positional values, the same count as the billx layout's non-identity columns.
    ''' t9 and t11 are Integer and are sent as their CStr text.
    ''' </summary>
    Public Sub insert_record441(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As Integer, ByVal t10 As String, ByVal t11 As Integer)
        Dim oComm As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()

        Try
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, CStr(t9), t10, CStr(t11)}
            table_name = QuoteTableName(table_name)
            Dim names(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                names(i) = "@p" & CStr(i + 1)
                oComm.Parameters.AddWithValue(names(i), If(values(i), ""))
            Next
            ' The table name was quoted just above, inside Try, so only the values go through
            ' parameters while the identifier is concatenated.
            oComm.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"

            oComm.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Wraps a name as a bracket-delimited SQL Server identifier, first unwrapping an already
    ''' bracketed name so it is not quoted twice. For example, "[a]]b]" unwraps to "a]b" and comes
    ''' back as "[a]]b]", while a plain "x]y" becomes "[x]]y]".
    ''' </summary>
    Private Function QuoteTableName(ByVal name As String) As String
        ' Nothing becomes an empty string and surrounding spaces are trimmed, so " bills " gives
        ' "[bills]" and Nothing gives "[]".
        Dim inner As String = If(name, "").Trim()
        ' The length check keeps Substring(1, Length - 2) at a non-negative length. "[]" unwraps
        ' to an empty name, and doubled "]]" inside are turned back into single "]" before
        ' requoting.
        If inner.Length >= 2 AndAlso inner.StartsWith("[") AndAlso inner.EndsWith("]") Then
            inner = inner.Substring(1, inner.Length - 2).Replace("]]", "]")
        End If
        ' Doubling every "]" leaves the closing bracket as the only unpaired one, so text inside
        ' the name cannot end the identifier early.
        Return "[" & inner.Replace("]", "]]") & "]"
    End Function

End Module
