' Rebuilds data tables by copying their rows into a new table named with a "10" suffix, dropping
' the original and renaming the copy to the original name. It also supplies the insert and
' create-table helpers that this work uses. Fix_daily does this for one table, while fix_table11
' walks the rows of treetable in fraction order and rebuilds the table derived from each row's
' acom value. The insert helpers each open their own connection and send a fixed number of
' positional parameters. Module-level state such as oCmd, the data sets and copy_failed is shared
' between these routines, and copy_failed carries an insert failure from insert_record41 back to
' Fix_daily.
Imports Drarador.Module1
Imports System.Data.SqlClient

Partial Module Module3

    ''' <summary>
    ''' Inserts one row of exactly 34 values into table_name. Errors are shown in a message box and
    ''' set copy_failed instead of being thrown, so a caller learns of a failure only through
    ''' copy_failed.
    ''' </summary>
    Public Sub insert_record41(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        'the t is the text that you will want to add in the table in database 
        'table_name is the name of the table 
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ' Values are sent by position with no column list, so their order must match the target
        ' table's column order; in this form SQL Server skips an identity column such as serial.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
        ' One parameter name per value, so the array sizes always match: 34 values give names @p0
        ' through @p33.
        Dim param_names(values.Length - 1) As String
        For i As Integer = 0 To values.Length - 1
            param_names(i) = "@p" & i
        Next
        ' Table names cannot be sent as parameters, so table_name is joined into the text and must
        ' be a valid table name; for table X the text reads "insert into X values (
        ' @p0,@p1,...,@p33)".
        Dim commend_text As String = "insert into " & table_name & " values ( " & String.Join(",", param_names) & ")"
        Dim cmdd As New SqlCommand(commend_text, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            ' A Nothing value becomes an empty string, because a parameter whose value is Nothing
            ' counts as not supplied and the insert would fail.
            cmdd.Parameters.AddWithValue(param_names(i), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmdd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1702")
            ' Not reset here on success; Fix_daily clears it before its row loop, so one failed
            ' row marks the whole copy as failed.
            copy_failed = True
        Finally
            ' Runs after success or failure, and closing a connection that never opened raises no
            ' error.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds one table: reads all its rows, makes the copy name1 &amp; "10" through create_copy
    ''' with insert_table41, inserts each row into it, then drops name1 and renames the copy. Any
    ''' exception is shown in a message box and ends the sub.
    ''' </summary>
    Private Sub Fix_daily(ByVal name1 As String)
        Try
            ' name1 is joined into the query text, so it must be a valid table name.
            Dim query1 As String = "select * from " & name1    'query for each  
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1) 'the all view  
            ' da1 is the last row index, so an empty table gives -1; the loop then does not run
            ' and the empty copy still replaces the original.
            da1 = data_set1.Tables(0).Rows.Count - 1
            ' When create_copy returns False, no rows have been inserted yet, so the sub stops
            ' with the original table untouched.
            If Not create_copy(name1, AddressOf insert_table41) Then Exit Sub
            ' Cleared only after the copy exists, so a flag left set by an earlier call cannot
            ' abort this one.
            copy_failed = False
            For ii As Integer = 0 To da1
                'check take all data
                data_row1 = data_set1.Tables(0).Rows(ii)
                ' insert_record41 shows its own errors and returns; a row that fails to insert
                ' removes the partial copy and leaves the original table in place. The 14 row
                ' values plus 20 empty strings make the 34 values insert_record41 always sends.
                insert_record41(name1 & "10", data_row1("debt"), data_row1("credit"), data_row1("acount1"), data_row1("declaration"), data_row1("dedate"), data_row1("bkind"), data_row1("mony"), data_row1("bname"), data_row1("brank"), data_row1("carde"), data_row1("orderz"), data_row1("amo"), data_row1("amla"), data_row1("price"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                If copy_failed Then
                    delet_table(name1 & "10")
                    Exit Sub
                End If
            Next
            ' Reached only when every row was copied. The original is dropped first so that its
            ' name is free for the rename.
            delet_table(name1)
            rename_table(name1 & "10", name1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1700")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds every table named by treetable, one at a time, using insert_table_a for the copy's
    ''' layout and insert_record_a for its rows. Any exception is shown in a message box and stops
    ''' the remaining tables.
    ''' </summary>
    Private Sub fix_table11()
        Try
            ' Ordering by fraction fixes the order in which tables are rebuilt, so an Exit Sub
            ' partway leaves earlier tables rebuilt and later ones untouched.
            strSQL300 = "select * from treetable order by fraction"
            'sql for take the name of the table to add data
            data_adapter300 = New SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet
            data_adapter300.Fill(data_set300)
            kk300 = data_set300.Tables(0).Rows.Count - 1
            For rr As Integer = 0 To kk300
                data_row300 = data_set300.Tables(0).Rows(rr)
                ' The table name is the result of applying Modify_table three times in a row to
                ' the acom value.
                name1 = Modify_table(data_row300("acom"))
                name1 = Modify_table(name1)
                name1 = Modify_table(name1)
                oCmd = New SqlCommand()
                oCmd.Connection = New SqlConnection(CSUD)
                ' A False result stops the whole sub, not only this table.
                If Not create_copy(name1, AddressOf insert_table_a) Then Exit Sub
                query1 = "select * from " & name1   'query for each  
                data_adapter1 = New SqlDataAdapter(query1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                ' As in Fix_daily, an empty table gives -1, so no rows are inserted and the empty
                ' copy replaces it.
                da1 = data_set1.Tables(0).Rows.Count - 1
                ' Reset for each table, so each table's copy is judged on its own.
                copy_failed = False
                For ii As Integer = 0 To da1
                    'check take all data
                    data_row1 = data_set1.Tables(0).Rows(ii)
                    ' Val reads a number from the leading digits of the text, so "12" gives 12 and
                    ' an empty string gives 0. The orderz and amo values are therefore passed as
                    ' numbers. The other values pass as they are, and 20 empty strings fill the
                    ' remaining places.
                    insert_record_a(name1 & "10", data_row1("debt"), data_row1("credit"), data_row1("acount"), data_row1("declaration"), data_row1("dedate"), data_row1("bnumber"), data_row1("bkind"), data_row1("bnote"), data_row1("carde"), Val(data_row1("orderz")), Val(data_row1("amo")), data_row1("amla"), data_row1("price"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Next
                ' Same order as Fix_daily: the copy is filled first, the old table is dropped,
                ' then the copy takes its name. A row that fails to insert removes the copy and
                ' keeps the original table.
                If copy_failed Then
                    ' The flag is checked once after all rows rather than after each insert, so
                    ' the later rows of a table are still attempted after an earlier one fails.
                    delet_table(name1 & "10")
                    Exit Sub
                End If
                delet_table(name1)
                rename_table(name1 & "10", name1)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1698")
        End Try
    End Sub

    ''' <summary>
    ''' Creates table_name with an identity primary key serial and 31 text columns: material and
    ''' fmat1 through fmat30. Errors, such as a table that already exists, are shown in a message
    ''' box rather than thrown.
    ''' </summary>
    Public Sub insert_table55(ByVal table_name As String)
        Dim cmd As SqlCommand
        'this function insert any table name with this structure  
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The table name is joined into the text because identifiers cannot be parameters; it
            ' must be a valid, unused table name.
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,material varchar (350),fmat1 varchar (350),fmat2 varchar (350),fmat3 varchar (350),fmat4 varchar (350),fmat5 varchar (350),fmat6 varchar (350),fmat7 varchar (350),fmat8 varchar (350),fmat9 varchar (350),fmat10 varchar (350),fmat11 varchar (350),fmat12 varchar (350),fmat13 varchar (350),fmat14 varchar (350),fmat15 varchar (350),fmat16 varchar (350),fmat17 varchar (350),fmat18 varchar (350),fmat19 varchar (350),fmat20 varchar (350),fmat21 varchar (350),fmat22 varchar (350),fmat23 varchar (350),fmat24 varchar (350),fmat25 varchar (350),fmat26 varchar (350),fmat27 varchar (350),fmat28 varchar (350),fmat29 varchar (350),fmat30 varchar (350))"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1824")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates table_name with an identity primary key serial and a fixed set of text columns, many
    ''' of them not null. Those columns reject NULL but accept the empty strings the insert helpers
    ''' put in place of Nothing.
    ''' </summary>
    Public Sub insert_table3(ByVal table_name As String)
        Dim cmd As SqlCommand
        'this function insert any table name with this structure 
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        cmd = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' A failure here, such as an existing table, lands in the Catch below and only shows a
            ' message.
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar (350) not null,acount varchar (350) not null,material varchar (350) not null,amo1 varchar (350),ppu1 varchar (350),sum1 varchar (350),amo2 varchar (350),ppu2 varchar (350),sum2 varchar (350),amo3 varchar (350),ppu3 varchar (350),sum3 varchar (350),amo4 varchar (350),ppu4 varchar (350),sum4 varchar (350),amo5 varchar (350),ppu5 varchar (350),sum5 varchar (350),amo6 varchar (350),ppu6 varchar (350),sum6 varchar (350),kind varchar (350),a_out varchar (350) not null,a_in varchar (350) not null,ppu varchar (350) not null ,s_house varchar (350) not null,discount varchar (350) not null ,c_amount varchar (350) not null,bdate varchar (350) not null,payway varchar (350) not null,bkind varchar (350) not null,price varchar (350) not null ,mmed varchar (350) not null ,declaration varchar (350),scubnum varchar (350),fdiscount varchar (350) not null ,diskind varchar (350) not null,msum varchar (350) not null ,profit varchar (350) not null ,transport varchar (350) not null ,place varchar (350),amo varchar (350) , unite varchar (350),bname varchar (350),brank varchar (350),perprof varchar (350),gprof varchar (350),lpay varchar (350),lsel varchar (350),aco_bal varchar (350),opp_aco varchar (350),carde varchar (350),agent varchar (350),m_center varchar (350),m_discount varchar (350),m_tran varchar (350),v_end varchar (350),orderz varchar (350),bill1 varchar (350),bill2 varchar (350),bill3 varchar (350),bill4 varchar (350),bill5 varchar (350),bill6 varchar (350),bill7 varchar (350),bill8 varchar (350),bill9 varchar (350),bill10 varchar (350),bill11 varchar (350),bill12 varchar (350),bill13 varchar (350),bill14 varchar (350),bill15 varchar (350),bill16 varchar (350),bill17 varchar (350),bill18 varchar (350),bill19 varchar (350),bill20 varchar (350))"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1943")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String)
        'the t is the text that you will want to add in the table in database 
        'table_name is the name of the table 
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ' The order of t1 to t78 is the order of the target table's columns, because no column
        ' list is sent.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78}
        Dim param_names(values.Length - 1) As String
        For i As Integer = 0 To values.Length - 1
            param_names(i) = "@p" & i
        Next
        Dim commend_text As String = "insert into " & table_name & " values ( " & String.Join(",", param_names) & ")"
        Dim cmdd As New SqlCommand(commend_text, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            cmdd.Parameters.AddWithValue(param_names(i), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmdd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1942")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub insert_record7(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        'the t is the text that you will want to add in the table in database 
        'table_name is the name of the table 
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        Dim param_names(values.Length - 1) As String
        For i As Integer = 0 To values.Length - 1
            param_names(i) = "@p" & i
        Next
        ' For table X the text reads "insert into X values ( @p0,...,@p49)", so the target table
        ' must take exactly 50 values after any identity column.
        Dim commend_text As String = "insert into " & table_name & " values ( " & String.Join(",", param_names) & ")"
        Dim cmdd As New SqlCommand(commend_text, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            cmdd.Parameters.AddWithValue(param_names(i), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmdd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2104")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Module
