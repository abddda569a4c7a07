' Rebuilds SQL Server tables in place and runs the updates, inserts and table creates that go with
' them, all on connections made from CSUD except hek_on, which opens one from CSAD. A rebuild
' reads the table into module-level fields and has create_copy make name & "10" through a create
' routine. It then fills the copy, drops the original and renames the copy back, so a leftover
' copy or a failed create stops it before anything is dropped. The insert_record routines flag
' failed rows through copy_failed, which fix_table10 checks before it drops anything. Table and
' column names are concatenated into the SQL, while values go through parameters with Nothing sent
' as an empty string. Most methods catch errors and show them in message boxes rather than rethrow
' them.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Management
Imports System.Runtime.InteropServices

Partial Module Module3

    '----------------------fix_table8--------------------------
    Sub fix_table8(ByVal t_name As String)
        Try
            name1 = Modify_table(t_name)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)

            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            query1 = "select * from " & (name1)
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' The whole table is loaded into data_set1 and its last row index into da1,
            ' module-level fields that stay set while insert_treetable3 runs; an empty table gives
            ' da1 = -1.
            da1 = data_set1.Tables(0).Rows.Count - 1

            ' create_copy throws if name1 & "10" already exists, which the Catch below reports,
            ' and returns False when insert_table5 did not produce the table, so the rebuild stops
            ' before the original is touched.
            If Not create_copy(name1, AddressOf insert_table5) Then Exit Sub

            insert_treetable3(name1)
            ' The original is dropped only after insert_treetable3 returns, and the copy then
            ' takes its name; an exception in either step leaves the later steps undone.
            delet_table(name1)

            rename_table(name1 & "10", name1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1633")
        End Try

    End Sub

    '--------------------fix_table9----------------------
    ''' <summary>
    ''' Each treetable1 row names a table through mcom. In mfraction order, that table is rebuilt
    ''' under the name plus "10", dropped and renamed back.
    ''' </summary>
    Sub fix_table9()
        Try
            strSQL300 = "select * from treetable1 order by mfraction"
            data_adapter300 = New SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet
            data_adapter300.Fill(data_set300)
            ' kk300 is the last row index, so an empty treetable1 gives -1 and the loop body never
            ' runs.
            kk300 = data_set300.Tables(0).Rows.Count - 1
            For rr = 0 To kk300
                data_row300 = data_set300.Tables(0).Rows(rr)
                Try

                    name1 = Modify_table(data_row300.Item("mcom"))
                    name1 = Modify_table(name1)
                    name1 = Modify_table(name1)

                    oCmd = New SqlCommand
                    oCmd.Connection = New SqlConnection(CSUD)

                    ' A failed create skips only this row; a leftover copy throws into the inner
                    ' Catch below instead.
                    If Not create_copy(name1, AddressOf insert_table6) Then Continue For
                    insert_mat1(name1)
                    delet_table(name1)

                    rename_table(name1 & "10", name1)

                Catch ex As Exception
                    ' A failure for one row shows its serial and mcom and the loop goes on to the
                    ' next row; the outer Catch only sees failures of the treetable1 query itself.
                    MsgBox(data_row300.Item("serial") & " " & data_row300.Item("mcom"), MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                End Try
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1671")
        End Try
    End Sub

    '-----------------------update_record1------------------------
    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            oCmd.Connection.Open()
            ' There is no where clause, so every row of table_name gets the same sbname and bas30;
            ' Nothing is sent as an empty string.
            Dim BLL As String = "update " & table_name & " set sbname = @t1 , bas30 = @t2"
            Dim Command21 = New SqlCommand(BLL, oCmd.Connection)
            Command21.Parameters.AddWithValue("@t1", If(t1, ""))
            Command21.Parameters.AddWithValue("@t2", If(t2, ""))
            Command21.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1687")
        Finally
            ' Open is inside the Try, so this Close also runs when opening failed.
            oCmd.Connection.Close()
        End Try
    End Sub
#Region "record_functions"
    '--------------------------------------hek_on1------------------------
    ''' <summary>
    ''' Sets CSAD, the connection hek_on opens for the libra* tables that Form81 reads and writes.
    ''' They are on the remote data server that TXT_T names, as CSLSD reaches it.
    ''' </summary>
    Sub hek_on1()
        CSAD = "Data Source=" & TXT_T & ";Integrated Security=SSPI;Initial Catalog= 'A10001@SData01';;connect timeout = 60"
    End Sub
    '--------------------------------------hek_on------------------------
    Sub hek_on()
        Try
            ' hek_on1 must run first so CSAD holds the connection string before the SqlConnection
            ' is built from it.
            hek_on1()

            oCmd_CSAD = New SqlCommand
            oCmd_CSAD.Connection = New SqlConnection(CSAD)
            ' The timeout, in seconds, applies only to oCmd_CSAD itself, not to other commands
            ' that share its connection.
            oCmd_CSAD.CommandTimeout = 1000000
            ' Unlike the CSUD routines, this connection is opened and left open in oCmd_CSAD;
            ' nothing here closes it.
            oCmd_CSAD.Connection.Open()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A9000")
        End Try
    End Sub
    '-----------------------update_record2------------------------
    Sub update_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            oCmd.Connection.Open()
            ' Only rows whose serial equals t2 get material t1; when no row matches, nothing
            ' changes and no error is raised.
            Dim BLL As String = "update " & table_name & " set material = @t1 where serial = @t2"
            Dim Command21 = New SqlCommand(BLL, oCmd.Connection)
            Command21.Parameters.AddWithValue("@t1", If(t1, ""))
            Command21.Parameters.AddWithValue("@t2", If(t2, ""))
            Command21.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2203")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    '-------------------------update_record71------------------
    Sub update_record71(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        ' oCmd is built before the Try, so the Finally below always has a connection to close.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            ' chek_frac1 calls this with the recomputed code as t1, the depth as t2 and the row's
            ' serial as t3.
            Dim BLL As String = "update " & table_name & " set  mfraction = @t1 , flength= @t2 where serial = @t3"
            Dim Command45 = New SqlCommand(BLL, oCmd.Connection)
            Command45.Parameters.AddWithValue("@t1", If(t1, ""))
            Command45.Parameters.AddWithValue("@t2", If(t2, ""))
            Command45.Parameters.AddWithValue("@t3", If(t3, ""))
            Command45.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1691")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
#End Region


    '-----------------------chek_frac1------------------------
    Sub chek_frac1()
        Try
            strSQL300 = "select * from treetable1 order by mfraction asc "
            data_adapter300 = New SqlDataAdapter(strSQL300, CSUD)
            data_set300 = New DataSet
            data_adapter300.Fill(data_set300)
            kk300 = data_set300.Tables(0).Rows.Count - 1
            ' Rows come in ascending mfraction order from a snapshot taken before any update. The
            ' parent lookup below queries the database afresh each time, so a parent already
            ' rewritten earlier in the loop contributes its new values and one not yet reached
            ' contributes its old ones.
            For i As Integer = 0 To kk300
                data_row300 = data_set300.Tables(0).Rows(i)
                Dim series As Integer
                Dim mcom As String
                Dim mpaba As String
                Dim pre_pre_name As String
                Dim pre_name As String
                Dim data_len As Integer
                Dim end_code As String

                pre_pre_name = data_row300.Item("mfraction")
                ' The local mcom holds the row's mnumber, while the lookup below matches mprime
                ' against treetable1's mcom column.
                mcom = data_row300.Item("mnumber")
                mpaba = data_row300.Item("mprime")
                series = data_row300.Item("serial")

                If mpaba <> "" Then
                    query3 = "select * from treetable1 where mcom = @mcom"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@mcom", mpaba)
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' When several rows share that mcom, the last one returned supplies mfraction
                    ' and flength.
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        pre_name = data_row3.Item("mfraction")
                        data_len = data_row3.Item("flength")
                    Else
                        ' With no parent found, pre_name becomes the string "0" and data_len 0,
                        ' the same as for a row with empty mprime.
                        pre_name = 0
                        data_len = 0
                    End If
                Else
                    pre_name = 0
                    data_len = 0
                End If

                ' Example: a row with mnumber 12 and no mprime gets mfraction "012" and flength 1;
                ' a child with mnumber 3 whose parent has mfraction "012" and flength 1 gets
                ' "0123" and 2.
                end_code = pre_name & mcom

                ' data_len + 1 and series are converted to strings for the update; a parent
                ' flength that cannot convert to Integer throws and ends the whole loop through
                ' the Catch below.
                update_record71("treetable1", end_code, data_len + 1, series)
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1690")
        End Try
    End Sub

    Sub insert_table_b(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim comand1 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Besides serial, 35 varchar(350) columns: 15 from debt to orderz, then bon1 to bon20,
            ' with acount, declaration, dedate and bkind not null; insert_record_b fills them in
            ' this order.
            comand1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar (350),credit varchar (350),acount varchar (350) not null,declaration varchar (350) not null,dedate varchar (350) not null,bnumber varchar (350),bkind varchar (350) not null,bnote varchar (350),gacount varchar (350),bal1 varchar (350),bal2 varchar (350),bname varchar (350),brank varchar (350),carde varchar (350),orderz varchar (350), bon1  varchar (350), bon2  varchar (350), bon3  varchar (350), bon4  varchar (350), bon5  varchar (350), bon6  varchar (350), bon7  varchar (350), bon8  varchar (350), bon9  varchar (350), bon10  varchar (350), bon11  varchar (350), bon12  varchar (350), bon13  varchar (350), bon14  varchar (350), bon15  varchar (350), bon16  varchar (350), bon17  varchar (350), bon18  varchar (350), bon19  varchar (350), bon20  varchar (350) )"
            comand1.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and the method returns normally, which is why create_copy checks
            ' the table's existence afterwards.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1694")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Writes one row of 35 values to a table made by insert_table_b (debt to orderz, then bon1 to
    ''' bon20), in the table's column order.
    ''' </summary>
    Sub insert_record_b(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' The command is built on the connection before it is opened; BuildInsertCommand receives
        ' the 35 values in column order.
        Dim oCmd2 As SqlCommand = BuildInsertCommand(table_name, oCmd.Connection, New Object() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35})
        Try
            oCmd.Connection.Open()
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' The failure is recorded and not rethrown, so fix_table10 keeps copying the other
            ' rows and decides after its loop.
            copy_failed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1694")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    '***********fix_table10************
    Private Sub fix_table10(ByVal name1 As String)
        Try
            query1 = "select * from " & (name1)
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' da1 is the last row index; an empty table gives -1, so no rows are copied and the
            ' empty copy still replaces the original.
            da1 = data_set1.Tables(0).Rows.Count - 1
            ' insert_table_b reports its own errors in a message box and returns normally. A
            ' leftover name & "10" table stops the rebuild, and so does a create that fails.
            If Not create_copy(name1, AddressOf insert_table_b) Then Exit Sub
            ' Cleared only once the copy exists, so only inserts made by this rebuild decide
            ' whether the copy is kept.
            copy_failed = False
            For ii = 0 To da1

                data_row1 = data_set1.Tables(0).Rows(ii)
                ' bal1 and bal2 pass through Val, which keeps leading numeric text and turns the
                ' rest into 0, for example "12.5x" gives 12.5 and "" gives 0; bon1 to bon20 start
                ' empty.
                insert_record_b(name1 & "10", data_row1.Item("debt"), data_row1.Item("credit"), _
                                data_row1.Item("acount"), data_row1.Item("declaration"), _
                                data_row1.Item("dedate"), data_row1.Item("bnumber"), _
                                data_row1.Item("bkind"), data_row1.Item("bnote"), _
                                data_row1.Item("gacount"), Val(data_row1.Item("bal1")), Val(data_row1.Item("bal2")), data_row1.Item("bname"), _
                                data_row1.Item("brank"), data_row1.Item("carde"), data_row1.Item("orderz"), "", "", "", "", _
                                "", "", "", "", "", "", "", "", "", "", _
                                "", "", "", "", "", "")
            Next
            ' An exception raised during the copy skips the drop and rename. The original table is
            ' kept and the partly filled name & "10" table remains. A row that fails to insert
            ' removes the copy and keeps the original table.
            If copy_failed Then
                delet_table(name1 & "10")
                Exit Sub
            End If
            ' The original is dropped only after every row was inserted, and the copy then takes
            ' its name.
            delet_table(name1)
            rename_table(name1 & "10", name1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1693")
        End Try
    End Sub

    ' Set by insert_record_a, insert_record_b, insert_record6 and insert_record41 when a row fails to
    ' insert; the table rebuilds clear it before they copy rows.
    Private copy_failed As Boolean

    ' Makes the copy name & "10" with create. A leftover copy throws; a create that fails returns False.
    Private Function create_copy(ByVal name As String, ByVal create As Action(Of String)) As Boolean
        If table_exists(name & "10") Then Throw New Exception(name & "10" & " already exists")
        create(name & "10")
        ' This check is what detects a failed create, since insert_table_b and the other create
        ' routines shown here catch their own errors and return normally.
        Return table_exists(name & "10")
    End Function

    Private Function table_exists(ByVal t As String) As Boolean
        Using con As New SqlConnection(CSUD)
            con.Open()
            ' OBJECT_ID returns NULL when no object has that name, so any object of that name, not
            ' only a table, counts as existing; the Using blocks close the connection even when
            ' the query throws.
            Using cmd As New SqlCommand("select OBJECT_ID(@t)", con)
                cmd.Parameters.AddWithValue("@t", t)
                Return Not IsDBNull(cmd.ExecuteScalar())
            End Using
        End Using
    End Function
    '-------------------------------update_record_t22-------------------
    Sub update_record_t22(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String, t55 As String, t56 As String, t57 As String, t58 As String, t59 As String, t60 As String, t61 As String, t62 As String, t63 As String, t64 As String, t65 As String, t66 As String, t67 As String, t68 As String, t69 As String, t70 As String, t71 As String, t72 As String, t73 As String, t74 As String, t75 As String, t76 As String, t77 As String, t78 As String, t79 As String, t80 As String, t81 As String, t82 As String, t83 As String, t84 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The 84 arguments are 42 column/value pairs: odd-numbered ones are column names written
        ' into the SQL, even-numbered ones are values bound as @v0 to @v41.
        Dim cols() As String = {t1, t3, t5, t7, t9, t11, t13, t15, t17, t19, t21, t23, t25, t27, t29, t31, t33, t35, t37, t39, t41, t43, t45, t47, t49, t51, t53, t55, t57, t59, t61, t63, t65, t67, t69, t71, t73, t75, t77, t79, t81, t83}
        Dim vals() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52, t54, t56, t58, t60, t62, t64, t66, t68, t70, t72, t74, t76, t78, t80, t82, t84}
        Dim BLL As String = "update " & table_name & " set "
        For p As Integer = 0 To cols.Length - 1
            If p > 0 Then BLL &= ", "
            ' Example: t1 = "bname", t2 = "x", t3 = "brank", t4 = "y" build "set bname = @v0,
            ' brank = @v1, ..." with @v0 = "x" and @v1 = "y"; all 42 pairs are always included, so
            ' every column argument must name a real column.
            BLL &= cols(p) & " = @v" & p
        Next

        ' There is no where clause, so every row of table_name receives these values.
        Dim Command21 = New SqlCommand(BLL, oCmd.Connection)
        For p As Integer = 0 To vals.Length - 1
            Command21.Parameters.AddWithValue("@v" & p, If(vals(p), ""))
        Next
        Try
            oCmd.Connection.Open()
            Command21.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - M2771")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    '-----------------------update_record_t23------------------------
    Sub update_record_t23(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Same scheme as update_record_t22 with 7 pairs: t1, t3 up to t13 are column names and t2,
        ' t4 up to t14 are their values as @v0 to @v6, applied to every row.
        Dim cols() As String = {t1, t3, t5, t7, t9, t11, t13}
        Dim vals() As String = {t2, t4, t6, t8, t10, t12, t14}
        Dim BLL As String = "update " & table_name & " set "
        For p As Integer = 0 To cols.Length - 1
            If p > 0 Then BLL &= ", "
            BLL &= cols(p) & " = @v" & p
        Next

        Dim Command21 = New SqlCommand(BLL, oCmd.Connection)
        For p As Integer = 0 To vals.Length - 1
            Command21.Parameters.AddWithValue("@v" & p, If(vals(p), ""))
        Next
        Try
            oCmd.Connection.Open()
            Command21.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3037")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
#Region "creat_table_module3"

    Sub insert_table2(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim comand1 = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Every column is varchar(MAX); rows inserted later must give values for the not null
            ' ones, such as bnumber, acount, material, a_out and price, or the insert fails.
            comand1.CommandText = "create table " & table_name & _
               "(serial int not null Identity (1,1) primary key," & _
               "bnumber varchar(MAX) not null," & _
               "acount varchar(MAX) not null," & _
               "material varchar(MAX) not null," & _
               "amo1 varchar(MAX)," & _
               "ppu1 varchar(MAX)," & _
               "sum1 varchar(MAX)," & _
               "amo2 varchar(MAX)," & _
               "ppu2 varchar(MAX)," & _
               "sum2 varchar(MAX)," & _
               "amo3 varchar(MAX)," & _
               "ppu3 varchar(MAX)," & _
               "sum3 varchar(MAX)," & _
               "amo4 varchar(MAX)," & _
               "ppu4 varchar(MAX)," & _
               "sum4 varchar(MAX)," & _
               "amo5 varchar(MAX)," & _
               "ppu5 varchar(MAX)," & _
               "sum5 varchar(MAX)," & _
               "amo6 varchar(MAX)," & _
               "ppu6 varchar(MAX)," & _
               "sum6 varchar(MAX)," & _
               "kind varchar(MAX)," & _
               "a_out varchar(MAX) not null," & _
               "a_in varchar(MAX) not null," & _
               "ppu varchar(MAX) not null ," & _
               "s_house varchar(MAX) not null," & _
               "discount varchar(MAX) not null ," & _
               "c_amount varchar(MAX) not null," & _
               "bdate varchar(MAX) not null," & _
               "payway varchar(MAX) not null," & _
               "bkind varchar(MAX) not null," & _
               "price varchar(MAX) not null ," & _
               "mmed varchar(MAX) not null ," & _
               "declaration varchar(MAX)," & _
               "scubnum varchar(MAX)," & _
               "fdiscount varchar(MAX) not null ," & _
               "diskind varchar(MAX) not null," & _
               "msum varchar(MAX) not null ," & _
               "profit varchar(MAX) not null ," & _
               "transport varchar(MAX) not null ," & _
               "place varchar(MAX)," & _
               "amo varchar(MAX) , " & _
               "unite varchar(MAX)," & _
               "bname varchar(MAX)," & _
               "brank varchar(MAX)," & _
               "perprof varchar(MAX)," & _
               "gprof varchar(MAX)," & _
               "lpay varchar(MAX)," & _
               "lsel varchar(MAX)," & _
               "aco_bal varchar(MAX)," & _
               "opp_aco varchar(MAX)," & _
               "carde varchar(MAX)," & _
               "agent varchar(MAX)," & _
               "m_center varchar(MAX)," & _
               "m_discount varchar(MAX)," & _
               "m_tran varchar(MAX)," & _
               "v_end varchar(MAX)," & _
               "orderz varchar(MAX)," & _
               "bill1 varchar(MAX)," & _
               "bill2 varchar(MAX)," & _
               "bill3 varchar(MAX)," & _
               "bill4 varchar(MAX)," & _
               "bill5 varchar(MAX)," & _
               "bill6 varchar(MAX)," & _
               "bill7 varchar(MAX)," & _
               "bill8 varchar(MAX)," & _
               "bill9 varchar(MAX)," & _
               "bill10 varchar(MAX)," & _
               "bill11 varchar(MAX)," & _
               "bill12 varchar(MAX)," & _
               "bill13 varchar(MAX)," & _
               "bill14 varchar(MAX)," & _
               "bill15 varchar(MAX)," & _
               "bill16 varchar(MAX)," & _
               "bill17 varchar(MAX)," & _
               "bill18 varchar(MAX)," & _
               "bill19 varchar(MAX)," & _
               "bill20 varchar(MAX))"


            comand1.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and swallowed; a caller learns of a failure only by checking
            ' whether the table exists.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - M2770")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

#End Region

#Region "fix_module3"
    '*********fix_table15******************
    Public Sub fix_table15(ByVal t_name As String)
        Try
            name1 = Modify_table(t_name)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            query1 = "select * from " & (name1)
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            da1 = data_set1.Tables(0).Rows.Count - 1

            ' Same rebuild as fix_table8, with insert_table51 creating the copy and
            ' insert_treetable31 running before the drop while data_set1 and da1 hold the original
            ' rows.
            If Not create_copy(name1, AddressOf insert_table51) Then Exit Sub
            insert_treetable31(name1)
            delet_table(name1)

            rename_table(name1 & "10", name1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2145")
        End Try

    End Sub
    '*********fix_table16******************
    Public Sub fix_table16(ByVal t_name As String)
        Try
            strSQL1 = "select * from " & (t_name)
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' The rows of t_name are read once before any update, so the updates below do not
            ' change which rows the loop visits.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For ii = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(ii)
                ' mat_name is a module-level field and keeps the last material read after the loop
                ' ends.
                mat_name = data_row1.Item("material")
                strSQL2 = "select * from treetable1 where mcom = @mcom"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mcom", mat_name)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' kk2 = 0 means exactly one treetable1 row has this mcom; with none or several,
                ' the row's material stays as it is.
                If kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)

                    ' The update goes to t_name and matches by the serial read from t_name.
                    update_record2(t_name, data_row2.Item("mname"), data_row1.Item("serial"))
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2202")
        End Try


    End Sub
#End Region

    Private Sub insert_table_a(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim comand1 = New SqlCommand("", oCmd.Connection)


        Try
            oCmd.Connection.Open()
            ' Besides serial, 33 varchar(350) columns: 13 from debt to price, then acunt1 to
            ' acunt20, with acount, declaration, dedate and bkind not null; insert_record_a fills
            ' them in this order.
            comand1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar (350),credit varchar (350),acount varchar (350) not null,declaration varchar (350) not null,dedate varchar (350) not null,bnumber varchar (350),bkind varchar (350) not null,bnote varchar (350),carde varchar (350), orderz varchar (350),amo varchar (350), amla  varchar (350), price  varchar (350),acunt1 varchar (350),acunt2 varchar (350),acunt3 varchar (350),acunt4 varchar (350),acunt5 varchar (350),acunt6 varchar (350),acunt7 varchar (350),acunt8 varchar (350),acunt9 varchar (350),acunt10 varchar (350),acunt11 varchar (350),acunt12 varchar (350),acunt13 varchar (350),acunt14 varchar (350),acunt15 varchar (350),acunt16 varchar (350),acunt17 varchar (350),acunt18 varchar (350),acunt19 varchar (350),acunt20 varchar (350))"

            comand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1699")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes one row of 33 values to a table made by insert_table_a (debt to price, then acunt1 to
    ''' acunt20), in the table's column order.
    ''' </summary>
    Sub insert_record_a(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim oCmd2 As SqlCommand = BuildInsertCommand(table_name, oCmd.Connection, New Object() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33})
        Try
            oCmd.Connection.Open()
            oCmd2.ExecuteNonQuery()
        Catch ex As Exception
            ' Recorded and not rethrown, so copy_failed tells a rebuild copying rows through this
            ' method that at least one row is missing from the copy.
            copy_failed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1699")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

#Region "fix_module3"

    '***********************insert_table41*********
    Public Sub insert_table41(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim comand1 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Besides serial, 34 varchar(350) columns, none declared not null: 14 from debt to
            ' price, then daily1 to daily20.
            comand1.CommandText = "create table " & table_name & _
              "(serial int not null Identity (1,1) primary key," & _
              "debt varchar (350)," & _
              "credit varchar (350)," & _
              "acount1 varchar (350) ," & _
              "declaration varchar (350)," & _
              "dedate varchar (350)," & _
              "bkind varchar (350)," & _
              "mony varchar (350)," & _
              "bname varchar (350)," & _
              "brank varchar (350)," & _
              "carde varchar (350)," & _
              "orderz varchar (350)," & _
              "amo varchar (350)," & _
              "amla varchar (350)," & _
              "price varchar (350)," & _
              "daily1 varchar (350)," & _
              "daily2 varchar (350)," & _
              "daily3 varchar (350)," & _
              "daily4 varchar (350)," & _
              "daily5 varchar (350)," & _
              "daily6 varchar (350)," & _
              "daily7 varchar (350)," & _
              "daily8 varchar (350)," & _
              "daily9 varchar (350)," & _
              "daily10 varchar (350)," & _
              "daily11 varchar (350)," & _
              "daily12 varchar (350)," & _
              "daily13 varchar (350)," & _
              "daily14 varchar (350)," & _
              "daily15 varchar (350)," & _
              "daily16 varchar (350)," & _
              "daily17 varchar (350)," & _
              "daily18 varchar (350)," & _
              "daily19 varchar (350)," & _
              "daily20 varchar (350)" & _
              ")"

            comand1.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and the method returns normally, so a caller must check for the
            ' table to know it was created.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1701")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

#End Region

End Module
