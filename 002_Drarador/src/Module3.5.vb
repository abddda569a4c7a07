' Creates SQL Server tables and inserts single rows into them. Each routine builds its own
' SqlConnection from the CSUD connection string and closes it in a Finally block, so no connection
' stays open between calls. The create routines run one fixed CREATE TABLE statement, with the
' table name supplied by the caller. The insert routines gather their arguments into an array,
' build a positional INSERT with one @pN placeholder per value, and bind every value as a
' parameter. Every routine stores a fresh SqlCommand in the shared oCmd field only to carry the
' connection, while a second local command does the actual work.
Imports System.Data.SqlClient

Partial Module Module3

    ''' <summary>
    ''' Creates a bill table named table_name: an identity key serial that starts at 1 and steps by
    ''' 1, followed by 57 further columns.
    ''' </summary>
    Public Sub insert_tablebill3(ByVal table_name As String)

        ' The shared oCmd field is overwritten on every call, so any command an earlier routine
        ' left there is replaced. Only its Connection is used from here on.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' The working command starts with empty text and is bound to the same connection object.
        ' Its statement is assigned inside the Try below.
        Dim oCmd2 As New SqlClient.SqlCommand("", oCmd.Connection)

        ' Open is outside the Try, so a connection failure propagates to the caller and the
        ' Finally below is never reached.
        oCmd.Connection.Open()

        Try
            ' table_name is concatenated into the DDL unquoted, so it must already be a valid SQL
            ' Server identifier. Each decimal (18,8) column holds up to 10 digits before the point
            ' and 8 after, e.g. 1234567890.12345678. Columns without not null, such as amo1 to
            ' sum6, kind and declaration, accept NULL. The not null columns need a value on every
            ' insert.
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar (30) not null,acount varchar (100) not null,material varchar (100) not null,amo1 decimal (18,8),ppu1 decimal (18,8),sum1 decimal (18,8),amo2 decimal (18,8),ppu2 decimal (18,8),sum2 decimal (18,8),amo3 decimal (18,8),ppu3 decimal (18,8),sum3 decimal (18,8),amo4 decimal (18,8),ppu4 decimal (18,8),sum4 decimal (18,8),amo5 decimal (18,8),ppu5 decimal (18,8),sum5 decimal (18,8),amo6 decimal (18,8),ppu6 decimal (18,8),sum6 decimal (18,8),kind int,a_out decimal (18,8) not null,a_in decimal (18,8) not null,ppu  decimal (18,8) not null ,s_house varchar (50) not null,discount decimal (18,8) not null ,c_amount decimal (18,8) not null,bdate varchar (50) not null,payway varchar (50) not null,bkind varchar (50) not null,price  decimal (18,8) not null ,mmed  decimal (18,8) not null ,declaration varchar (300),scubnum varchar (50),fdiscount decimal (18,8) not null ,diskind int not null,msum decimal (18,8) not null ,profit decimal (18,8) not null ,transport decimal (18,8) not null ,place varchar (50),amo decimal (18,8) ,unite varchar (50),bname varchar (50),brank int,perprof varchar (50),gprof varchar (50),lpay varchar (50),lsel varchar (50),aco_bal varchar (50),opp_aco varchar (100),carde varchar(MAX),m_center varchar (100),m_discount varchar (100),m_tran varchar (100),v_end varchar (50), orderz int)"
            ' Any exception from the statement, for example when the table already exists, is
            ' caught below and discarded. The caller therefore gets no indication of whether the
            ' table was created.
            oCmd2.ExecuteNonQuery()

        Catch ex As Exception
        Finally
            ' The connection is closed on both success and failure of the CREATE.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Runs the same CREATE TABLE text as insert_tablebill3, column for column, with the same
    ''' handling of errors and the same Open outside the Try.
    ''' </summary>
    Public Sub insert_tablebill4(ByVal table_name As String)

        ' As in the other routines, the shared oCmd field is replaced and used only as the holder
        ' of a new connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim oCmd2 As New SqlClient.SqlCommand("", oCmd.Connection)

        oCmd.Connection.Open()

        Try
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar (30) not null,acount varchar (100) not null,material varchar (100) not null,amo1 decimal (18,8),ppu1 decimal (18,8),sum1 decimal (18,8),amo2 decimal (18,8),ppu2 decimal (18,8),sum2 decimal (18,8),amo3 decimal (18,8),ppu3 decimal (18,8),sum3 decimal (18,8),amo4 decimal (18,8),ppu4 decimal (18,8),sum4 decimal (18,8),amo5 decimal (18,8),ppu5 decimal (18,8),sum5 decimal (18,8),amo6 decimal (18,8),ppu6 decimal (18,8),sum6 decimal (18,8),kind int,a_out decimal (18,8) not null,a_in decimal (18,8) not null,ppu  decimal (18,8) not null ,s_house varchar (50) not null,discount decimal (18,8) not null ,c_amount decimal (18,8) not null,bdate varchar (50) not null,payway varchar (50) not null,bkind varchar (50) not null,price  decimal (18,8) not null ,mmed  decimal (18,8) not null ,declaration varchar (300),scubnum varchar (50),fdiscount decimal (18,8) not null ,diskind int not null,msum decimal (18,8) not null ,profit decimal (18,8) not null ,transport decimal (18,8) not null ,place varchar (50),amo decimal (18,8) ,unite varchar (50),bname varchar (50),brank int,perprof varchar (50),gprof varchar (50),lpay varchar (50),lsel varchar (50),aco_bal varchar (50),opp_aco varchar (100),carde varchar(MAX),m_center varchar (100),m_discount varchar (100),m_tran varchar (100),v_end varchar (50), orderz int)"
            oCmd2.ExecuteNonQuery()

        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one row of 58 text values into table_name. Errors show as a warning captioned "Drarador
    ''' 05".
    ''' </summary>
    Public Sub insert_record415(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String)
        ' Each call gets its own connection from CSUD. Unlike the create routines, the connection
        ' is opened inside the Try, so a failed Open is reported through the message box like any
        ' other error.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' Array order is column order. The INSERT has no column list, so t1 fills the first column
        ' after the identity column, t2 the next, and so on. The count must equal the target
        ' table's non-identity column count, or SQL Server rejects the statement.
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58}
        Dim mystring31 As String
        ' The table name goes into the SQL text directly, so it must be a valid identifier. Only
        ' the values are sent as parameters.
        mystring31 = "insert into " & table_name & " values ( "
        For i As Integer = 0 To vals.Length - 1
            ' A comma is added before every placeholder except the first, so there is no trailing
            ' comma. With three values the finished text would be "insert into T values (
            ' @p1,@p2,@p3)".
            If i > 0 Then mystring31 &= ","
            mystring31 &= "@p" & (i + 1)
        Next
        mystring31 &= ")"

        Dim oCmd2 As New SqlClient.SqlCommand(mystring31, oCmd.Connection)
        For i As Integer = 0 To vals.Length - 1
            ' AddWithValue with a String binds each parameter as nvarchar, and SQL Server converts
            ' the text to each column's type. Text that does not convert, such as letters sent to
            ' a decimal column, fails the whole insert. A Nothing argument is sent as an empty
            ' string, so these routines never pass NULL.
            oCmd2.Parameters.AddWithValue("@p" & (i + 1), If(vals(i), ""))
        Next

        Try
            oCmd.Connection.Open()
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown to the user and not rethrown, so the caller continues whether or
            ' not the row was written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            ' Close runs on success and failure. Closing a connection that never opened has no
            ' effect.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row of 78 text values into table_name. Errors show as a warning captioned "Drarador
    ''' 05".
    ''' </summary>
    Public Sub insert_record420(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' Holds 78 values. Because the positional insert skips the serial identity column, the
        ' target table needs exactly 78 writable columns in the order the caller supplies them.
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78}
        Dim mystring30 As String
        ' Placeholders are built the same way as in insert_record415, here @p1 through @p78.
        mystring30 = "insert into " & table_name & " values ( "
        For i As Integer = 0 To vals.Length - 1
            If i > 0 Then mystring30 &= ","
            mystring30 &= "@p" & (i + 1)
        Next
        mystring30 &= ")"

        Dim oCmd2 As New SqlClient.SqlCommand(mystring30, oCmd.Connection)
        For i As Integer = 0 To vals.Length - 1
            ' Each value is again bound as text, with Nothing sent as an empty string.
            oCmd2.Parameters.AddWithValue("@p" & (i + 1), If(vals(i), ""))
        Next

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
    ''' Inserts one row of 77 text values into table_name. Errors show as a warning captioned "Drarador
    ''' 05".
    ''' </summary>
    Public Sub insert_record412(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' Holds 77 values, which matches the table insert_tablebill creates: 78 columns minus the
        ' serial identity column. t1 lands in bnumber, t2 in acount, and t77 in bill20.
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77}
        Dim mystring29 As String
        mystring29 = "insert into " & table_name & " values ( "
        For i As Integer = 0 To vals.Length - 1
            If i > 0 Then mystring29 &= ","
            mystring29 &= "@p" & (i + 1)
        Next
        mystring29 &= ")"

        Dim oCmd2 As New SqlClient.SqlCommand(mystring29, oCmd.Connection)
        For i As Integer = 0 To vals.Length - 1
            ' Numeric columns such as amo1 or ppu receive text and depend on SQL Server converting
            ' it, e.g. "12.5" stored in a decimal (18,8) column becomes 12.50000000.
            oCmd2.Parameters.AddWithValue("@p" & (i + 1), If(vals(i), ""))
        Next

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
    ''' Inserts one row of 13 values into table_name. Errors show under the caption "Err.111" rather
    ''' than "Drarador 05".
    ''' </summary>
    Public Sub insert_record101(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As Integer, ByVal t10 As Integer, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' t9 and t10 arrive as Integer and are turned into text with CStr, e.g. 5 becomes "5". All
        ' 13 parameters are therefore bound as strings, the same as in the other insert routines.
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, CStr(t9), CStr(t10), t11, t12, t13}
        Dim mystring3 As String
        ' The table name is inserted as raw SQL text here as well. The 13 values must line up with
        ' the target's non-identity columns in order.
        mystring3 = "insert into " & table_name & " values ( "
        For i As Integer = 0 To vals.Length - 1
            If i > 0 Then mystring3 &= ","
            mystring3 &= "@p" & (i + 1)
        Next
        mystring3 &= ")"

        Dim oCmd2 As New SqlClient.SqlCommand(mystring3, oCmd.Connection)
        For i As Integer = 0 To vals.Length - 1
            oCmd2.Parameters.AddWithValue("@p" & (i + 1), If(vals(i), ""))
        Next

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
    ''' Creates the 78-column bill table that insert_record412 fills. Its first 58 columns use the
    ''' same names as insert_tablebill3's, but several text columns are narrower, e.g. bdate varchar
    ''' (10) and payway varchar (5) where insert_tablebill3 uses varchar (50). Twenty columns, bill1
    ''' to bill20, are added at the end.
    ''' </summary>
    Public Sub insert_tablebill(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim oCmd2 As New SqlClient.SqlCommand("", oCmd.Connection)

        ' As in the other create routines, Open is outside the Try, so a connection error reaches
        ' the caller.
        oCmd.Connection.Open()

        Try
            ' The narrower widths limit what inserts can store. An 11-character bdate exceeds
            ' varchar (10), so that insert fails with a truncation error, which insert_record412
            ' shows in its message box. carde is varchar(MAX) and has no practical length limit.
            oCmd2.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar (30) not null,acount varchar (100) not null,material varchar (100) not null,amo1 decimal (18,8),ppu1 decimal (18,8),sum1 decimal (18,8),amo2 decimal (18,8),ppu2 decimal (18,8),sum2 decimal (18,8),amo3 decimal (18,8),ppu3 decimal (18,8),sum3 decimal (18,8),amo4 decimal (18,8),ppu4 decimal (18,8),sum4 decimal (18,8),amo5 decimal (18,8),ppu5 decimal (18,8),sum5 decimal (18,8),amo6 decimal (18,8),ppu6 decimal (18,8),sum6 decimal (18,8),kind int,a_out decimal (18,8) not null,a_in decimal (18,8) not null,ppu  decimal (18,8) not null ,s_house varchar (50) not null,discount decimal (18,8) not null ,c_amount decimal (18,8) not null,bdate varchar (10) not null,payway varchar (5) not null,bkind varchar (15) not null,price  decimal (18,8) not null ,mmed  decimal (18,8) not null ,declaration varchar (300),scubnum varchar (20),fdiscount decimal (18,8) not null ,diskind int not null,msum decimal (18,8) not null ,profit decimal (18,8) not null ,transport decimal (18,8) not null ,place varchar (50),amo decimal (18,8) ,unite varchar (15),bname varchar (50),brank int,perprof varchar (20),gprof varchar (20),lpay varchar (20),lsel varchar (20),aco_bal varchar (20),opp_aco varchar (100),carde varchar(MAX),m_center varchar (100),m_discount varchar (100),m_tran varchar (100),v_end varchar (10), orderz int,bill1 varchar (100),bill2 varchar (100),bill3 varchar (100),bill4 varchar (100),bill5 varchar (100),bill6 varchar (100),bill7 varchar (100),bill8 varchar (100),bill9 varchar (100),bill10 varchar (100),bill11 varchar (100),bill12 varchar (100),bill13 varchar (100),bill14 varchar (100),bill15 varchar (100),bill16 varchar (100),bill17 varchar (100),bill18 varchar (100),bill19 varchar (100),bill20 varchar (100))"
            ' Errors from this statement, such as an existing table of the same name, are caught
            ' below and dropped without a message.
            oCmd2.ExecuteNonQuery()

        Catch ex As Exception
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates a wide table with an identity serial key followed by many int flags and text fields.
    ''' Unlike the other create routines, a failure of the statement is shown to the user.
    ''' </summary>
    Public Sub insert_table8(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' The working command here is named oCmd4 but follows the same pattern: empty text, the
        ' shared connection, and text assigned inside the Try.
        Dim oCmd4 As New SqlClient.SqlCommand("", oCmd.Connection)
        ' Open is outside the Try, so a connection failure propagates and the message box below is
        ' not shown for it.
        oCmd.Connection.Open()
        Try
            ' The table name is concatenated unquoted, as in the bill tables. ver_b is the only
            ' nchar column and is fixed at 8 characters, so shorter values are padded with spaces
            ' when stored. bas1 to bas50 are 50 varchar (200) columns at the end. Only the string
            ' and varchar columns marked not null, such as bmony, fdate and selw, must be filled
            ' on insert.
            oCmd4.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, bmony varchar (50) not null, bbox varchar (50) not null , fdate varchar (10) not null, comp varchar (50), uname varchar (50), pass varchar (50), use_kind int, selp varchar (50) not null, reselp varchar (50) not null, payp varchar (50) not null, repayp varchar (50) not null, selw varchar (5) not null, reselw varchar (5) not null, payw varchar (5) not null, repayw varchar (5) not null, selbox varchar (50) not null, reselbox varchar (50) not null, paybox varchar (50) not null, repaybox varchar (50) not null,sbar int,bbar int,rsbar int,rbbar int,smony int,pmony int,rsmony int,rpmony int,bbname varchar (75),bnshow int,bbshow int,bbashow int,bdnshow int,bpshow int,bushow int,bdshow int,bsshow int,sbname varchar (75),snshow int,sbshow int,sbashow int,sdnshow int,spshow int,sushow int,sdshow int,ssshow int,rbbname varchar (75),rbnshow int,rbbshow int,rbbashow int,rbdnshow int,rbpshow int,rbushow int,rbdshow int,rbsshow int,rsbname varchar (75),rsnshow int,rsbshow int,rsbashow int,rsdnshow int,rspshow int,rsushow int,rsdshow int,rssshow int,fibname varchar (75),finshow int,fibshow int,fibashow int,fidnshow int,fipshow int,fiushow int,fidshow int,fisshow int,bunshow int,sunshow int,rbunshow int,rsunshow int,fiunshow int,dailyss int,track varchar (300),d_payment varchar (75),fnumshow int,snumshow int,bnumshow int,rsnumshow int,rbnumshow int,tb_acount varchar (100),fraction int,sdis int,bdis int,rsdis int,rbdis int,m_enable int,m_sel varchar (100),m_buy varchar (100),m_resel varchar (100),m_rebuy varchar (100),m_fdis_b varchar (100),m_fdis_r varchar (100),m_sdis_s varchar (100),m_sdis_r varchar (100),m_tran_s varchar (100),m_tran_b varchar (100),m_tran_rs varchar (100),m_tran_rb varchar (100),m_fm varchar (100),agent_s int,b_not varchar (300),s_not varchar (300),rb_not varchar (300),rs_not varchar (300),f_not varchar (300),r_data varchar (10),bond_box varchar (100),bond_nam varchar (50),bond_num int,bond_note varchar (300),get_box varchar (100),get_nam varchar (50),get_num int,get_exbal int,get_nobal int,get_note varchar (300),pay_box varchar (100),pay_nam varchar (50),pay_num int,pay_exbal int,pay_nobal int,pay_note varchar (300),bal_box varchar (100),bal_nam varchar (50),bal_num int,bal_exbal int,bal_nobal int,bal_note varchar (300),dai_box varchar (100),dai_nam varchar (50),dai_num int,dai_exbal int,dai_nobal int,dai_note varchar (300),bnscub int,snscub int,rbnscub int,rsnscub int,fnscub int,use_valid int,ver_b nchar (8),skb int , sdf int,aml int, bas1 varchar (200), bas2 varchar (200), bas3 varchar (200),bas4 varchar (200),bas5 varchar (200),bas6 varchar (200),bas7 varchar (200),bas8 varchar (200),bas9 varchar (200),bas10 varchar (200),bas11 varchar (200), bas12 varchar (200), bas13 varchar (200),bas14 varchar (200),bas15 varchar (200),bas16 varchar (200),bas17 varchar (200),bas18 varchar (200),bas19 varchar (200),bas20 varchar (200),bas21 varchar (200), bas22 varchar (200), bas23 varchar (200),bas24 varchar (200),bas25 varchar (200),bas26 varchar (200),bas27 varchar (200),bas28 varchar (200),bas29 varchar (200),bas30 varchar (200),bas31 varchar (200), bas32 varchar (200), bas33 varchar (200),bas34 varchar (200),bas35 varchar (200),bas36 varchar (200),bas37 varchar (200),bas38 varchar (200),bas39 varchar (200),bas40 varchar (200),bas41 varchar (200), bas42 varchar (200), bas43 varchar (200),bas44 varchar (200),bas45 varchar (200),bas46 varchar (200),bas47 varchar (200),bas48 varchar (200),bas49 varchar (200),bas50 varchar (200))"
            oCmd4.ExecuteNonQuery()
        Catch ex As Exception
            ' The message is shown but not rethrown, so callers continue after a failed create,
            ' including when the table already exists.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Errortable33")
        Finally
            ' The connection is closed whether the CREATE succeeded or not.
            oCmd.Connection.Close()
        End Try


    End Sub

End Module
