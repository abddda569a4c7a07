' Rebuilds and creates SQL Server tables through the connection string CSUD. fix_table13 loads
' every row of a table into the module's shared data set, creates a copy whose name is the
' original plus "10", and writes each row into it with insert_record6 as 152 parameterized values.
' It then swaps the copy in for the original unless some insert set copy_failed. fix_table14 moves
' the rows of a table into a table named hamzat and then drops the source. insert_table64 and
' insert_table227 each issue one CREATE TABLE with an identity key named serial and varchar(350)
' columns.
Imports System.Data.SqlClient

Partial Module Module3
    '-*****************************************************************************************-
    '-*****************************************************************************************-

    '-*****************************************************************************************-
    Public Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String,
                              ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String)
        ' oCmd is a module-level field that is replaced on every call. Here it only carries the
        ' new connection, which cmd8 shares, so closing oCmd.Connection in Finally also closes the
        ' connection cmd8 used.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ' The command starts with empty text because its SQL can only be built after every
        ' parameter name has been added.
        Dim cmd8 As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The array fixes the parameter order: t1 becomes @p1, t2 becomes @p2, and so on up to
            ' t152 as @p152.
            Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
                t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
                t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
                t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
                t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152}
            ' paramNames collects the same names that are added as parameters, so the VALUES list
            ' and the parameter collection cannot drift apart.
            Dim paramNames As New List(Of String)
            For i As Integer = 0 To values.Length - 1
                paramNames.Add("@p" & (i + 1))
                ' If(values(i), "") turns a Nothing argument into an empty string, so no parameter
                ' is ever added with a null value. AddWithValue infers a string type from the
                ' String argument.
                cmd8.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
            Next
            ' Example: table_name "users10" gives "insert into users10 values (
            ' @p1,@p2,...,@p152)". With no column list, SQL Server matches the values to the
            ' table's columns in their declared order. The target must therefore accept exactly
            ' 152 values, in the same order as the arguments.
            cmd8.CommandText = "insert into " & table_name & " values ( " & String.Join(",", paramNames) & ")"
            cmd8.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is not rethrown. It is recorded in copy_failed and shown, so the caller's
            ' row loop carries on with the next row. One message box appears for each failing row.
            copy_failed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1965")
        Finally
            ' Runs on success and failure alike, so no connection stays open after an insert
            ' error.
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub fix_table13(ByVal name1 As String)
        Try
            ' query1, data_adapter1, data_set1, da1 and data_row1 are module-level and are
            ' overwritten by each call. A second call replaces the rows loaded by the first.
            query1 = "select * from " & name1
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet()
            ' Fill opens and closes its own connection from CSUD, so no connection stays open
            ' while the rows are copied one by one.
            data_adapter1.Fill(data_set1)
            ' da1 holds the index of the last row. For an empty source table it is -1, the loop
            ' body never runs, copy_failed stays False, and the empty copy still replaces the
            ' original.
            da1 = data_set1.Tables(0).Rows.Count - 1
            ' copy_failed must be cleared before the loop, because insert_record6 only ever sets
            ' it to True. A failure left over from an earlier run would otherwise block this swap.
            copy_failed = False
            ' If create_copy returns False, the method returns before any row is copied and before
            ' any table is dropped.
            If Not create_copy(name1, AddressOf insert_table341) Then Exit Sub
            For ii = 0 To da1
                data_row1 = data_set1.Tables(0).Rows(ii)
                ' Columns are read by name from the source row, in the order the copy's columns
                ' expect. The 136th argument is the literal "" instead of a column value, so @p136
                ' is always an empty string in the copy. If a named column is missing from the
                ' source, the read throws at this call and control jumps to Catch, skipping the
                ' drop and the rename.
                insert_record6(name1 & "10", data_row1("uname"), data_row1("upass"), data_row1("udate"), data_row1("upchang"), data_row1("ugs"),
                               data_row1("uacounts"),
                               data_row1("uacounta"), data_row1("uacountu"), data_row1("uacountd"), data_row1("uacountp"),
                               data_row1("umats"),
                               data_row1("umata"), data_row1("umatu"), data_row1("umatd"), data_row1("umatp"), data_row1("uaddrs"),
                               data_row1("uaddra"),
                               data_row1("uaddru"), data_row1("uaddrd"), data_row1("uaddrp"), data_row1("uemps"), data_row1("uempa"),
                               data_row1("uempu"),
                               data_row1("uempd"), data_row1("uempp"), data_row1("usells"), data_row1("usella"),
                               data_row1("usellu"), data_row1("uselld"),
                               data_row1("usellp"), data_row1("ubuys"), data_row1("ubuya"), data_row1("ubuyu"), data_row1("ubuyd"),
                               data_row1("ubuyp"),
                               data_row1("uresells"), data_row1("uresella"), data_row1("uresellu"), data_row1("ureselld"),
                               data_row1("uresellp"),
                               data_row1("urebuys"), data_row1("urebuya"), data_row1("urebuyu"), data_row1("urebuyd"), data_row1("urebuyp"),
                               data_row1("ufirsts"),
                               data_row1("ufirsta"), data_row1("ufirstu"), data_row1("ufirstd"), data_row1("ufirstp"), data_row1("ubonds"),
                               data_row1("ubonda"),
                               data_row1("ubondu"), data_row1("ubondd"), data_row1("ubondp"), data_row1("ugets"), data_row1("ugeta"),
                               data_row1("ugetu"),
                               data_row1("ugetd"), data_row1("ugetp"), data_row1("upays"), data_row1("upaya"), data_row1("upayu"),
                               data_row1("upayd"),
                               data_row1("upayp"), data_row1("ubals"), data_row1("ubala"), data_row1("ubalu"), data_row1("ubald"),
                               data_row1("ubalp"),
                               data_row1("udailys"), data_row1("udailya"), data_row1("udailyu"), data_row1("udailyd"), data_row1("udailyp"),
                               data_row1("ufbonds"),
                               data_row1("ufbonda"), data_row1("ufbondu"), data_row1("ufbondd"), data_row1("ufbondp"), data_row1("ubshows"),
                               data_row1("ubshowp"), data_row1("uashows"), data_row1("uashowp"), data_row1("uscals"), data_row1("uscalp"),
                               data_row1("uages"), data_row1("uagep"), data_row1("utbs"), data_row1("utbp"), data_row1("ummovs"),
                               data_row1("ummovp"), data_row1("umpros"), data_row1("umprop"), data_row1("uballs"), data_row1("uballp"),
                               data_row1("uovers"), data_row1("uoverp"), data_row1("uminvs"), data_row1("uminvp"),
                               data_row1("umstills"), data_row1("umstillp"), data_row1("umshorts"), data_row1("umshortp"), data_row1("ummprofs"),
                               data_row1("ummprofp"), data_row1("umatmovs"), data_row1("umatmovp"), data_row1("ucdraws"), data_row1("ucdrawp"),
                               data_row1("umovers"), data_row1("umoverp"), data_row1("ummmovs"), data_row1("ummmovp"), data_row1("ubalances"),
                               data_row1("ubalancep"), data_row1("uprofs"), data_row1("uprofp"), data_row1("ubays"), data_row1("ubayp"),
                               data_row1("urank"), data_row1("udbooks"), data_row1("udbookp"), data_row1("ubprofs"), data_row1("ubprofp"),
                               data_row1("umprofs"), data_row1("umprofp"), data_row1("utrads"), data_row1("utradp"), data_row1("uplists"),
                               data_row1("uplistp"), data_row1("ucds"), data_row1("ucda"), data_row1("ucdu"), data_row1("ucdd"), "",
                               data_row1("ucbs"), data_row1("ucba"), data_row1("ucbu"), data_row1("ucbd"), data_row1("ucbp"), data_row1("ucss"),
                               data_row1("ucsa"), data_row1("ucsu"), data_row1("ucsd"), data_row1("ucsp"), data_row1("ucbos"), data_row1("ucbop"),
                               data_row1("ucprs"), data_row1("ucprp"), data_row1("ucpr1s"), data_row1("ucpr1p"))
            Next
            ' Drop before rename: the rename needs the original name free. Between these two calls
            ' the original name does not exist. A row that fails to insert removes the copy and
            ' keeps the original table.
            If copy_failed Then
                ' Only the partial copy is removed. The original table and its rows are left as
                ' they were loaded.
                delet_table(name1 & "10")
                Exit Sub
            End If
            delet_table(name1)
            ' Example: for name1 "users", the copy "users10" takes the name "users" after the old
            ' "users" has been dropped.
            rename_table(name1 & "10", name1)
        Catch ex As Exception
            ' This catches exceptions from this method's own steps, such as Fill or a column read.
            ' It does not catch failed inserts, which insert_record6 handles itself. If the
            ' exception comes from the loop, neither table has been dropped yet.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1963")
        End Try
    End Sub
    Public Sub fix_table14(ByVal name1 As String)
        ' There is no Try block here. Exceptions from this method's own statements, such as Fill
        ' or reading a missing hamza column, propagate to the caller.
        query1 = "select * from " & name1
        data_adapter1 = New SqlDataAdapter(query1, CSUD)
        data_set1 = New DataSet()
        data_adapter1.Fill(data_set1)
        ' As in fix_table13, da1 is the last row index, and -1 for an empty source skips the loop.
        da1 = data_set1.Tables(0).Rows.Count - 1
        ' The target name is fixed as hamzat whatever name1 is, so the rows end up in hamzat
        ' rather than under the source table's name.
        insert_table67m("hamzat")
        For ii = 0 To da1
            data_row1 = data_set1.Tables(0).Rows(ii)
            ' Each row passes its fifty columns, hamza1 through hamza50, in column-number order.
            insert_record7("hamzat", data_row1("hamza1"), data_row1("hamza2"), data_row1("hamza3"), data_row1("hamza4"), data_row1("hamza5"),
                           data_row1("hamza6"), data_row1("hamza7"), data_row1("hamza8"), data_row1("hamza9"),
                           data_row1("hamza10"), data_row1("hamza11"), data_row1("hamza12"), data_row1("hamza13"), data_row1("hamza14"),
                           data_row1("hamza15"), data_row1("hamza16"), data_row1("hamza17"), data_row1("hamza18"),
                           data_row1("hamza19"), data_row1("hamza20"), data_row1("hamza21"), data_row1("hamza22"), data_row1("hamza23"),
                           data_row1("hamza24"), data_row1("hamza25"), data_row1("hamza26"), data_row1("hamza27"),
                           data_row1("hamza28"), data_row1("hamza29"), data_row1("hamza30"), data_row1("hamza31"), data_row1("hamza32"),
                           data_row1("hamza33"), data_row1("hamza34"), data_row1("hamza35"), data_row1("hamza36"),
                           data_row1("hamza37"), data_row1("hamza38"), data_row1("hamza39"), data_row1("hamza40"), data_row1("hamza41"),
                           data_row1("hamza42"), data_row1("hamza43"), data_row1("hamza44"), data_row1("hamza45"),
                           data_row1("hamza46"), data_row1("hamza47"), data_row1("hamza48"), data_row1("hamza49"), data_row1("hamza50"))
        Next
        ' This runs as soon as the loop finishes. Nothing here checks copy_failed or any other
        ' flag, so the source table is removed and its rows remain only in hamzat.
        delet_table(name1)
    End Sub
    '-*****************************************************************************************-
    Public Sub insert_table64(ByVal table_name As String)
        ' Same connection pattern as insert_record6: oCmd carries a new connection that cmd1
        ' shares, and Finally closes it.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd1 As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Example: table_name "t" gives "create table t(serial int not null Identity (1,1)
            ' primary key,mklfa1 varchar (350), ... mklfa6 varchar (350))". serial starts at 1 and
            ' grows by 1 per inserted row, and the six text columns all allow nulls.
            Dim s1 As String = "create table " & table_name &
                                "(serial int not null Identity (1,1) primary key," &
                                "mklfa1 varchar (350), " &
                                "mklfa2 varchar (350)," & "mklfa3 varchar (350)," & "mklfa4 varchar (350)," &
                                "mklfa5 varchar (350)," & "mklfa6 varchar (350))"
            cmd1.CommandText = s1
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' A failure, for example when a table of that name already exists, is only shown. No
            ' flag is set, so a caller cannot tell from here that the table was not created.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1978")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_table227(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd1 As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Builds the columns bill901 through bill978 (78 columns) after the identity key
            ' serial. The columns bill901 to bill903, bill923 to bill933 and bill936 to bill940
            ' are not null, so any insert that leaves one of them null is rejected. All other bill
            ' columns accept nulls.
            Dim s As String = "create table " & table_name &
                              "(serial int not null Identity (1,1) primary key, bill901 varchar (350) not null," &
                              "bill902 varchar (350) not null,bill903 varchar (350) not null,bill904 varchar (350)," &
                              "bill905 varchar (350),bill906 varchar (350),bill907 varchar (350)," &
                              "bill908 varchar (350),bill909 varchar (350),bill910 varchar (350)," &
                              "bill911 varchar (350),bill912 varchar (350),bill913 varchar (350)," &
                              "bill914 varchar (350),bill915 varchar (350),bill916 varchar (350)," &
                              "bill917 varchar (350),bill918 varchar (350),bill919 varchar (350)," &
                              "bill920 varchar (350),bill921 varchar (350),bill922 varchar (350)," &
                              "bill923 varchar (350) not null,bill924 varchar (350) not null,bill925 varchar (350) not null ," &
                              "bill926 varchar (350) not null,bill927 varchar (350) not null ,bill928 varchar (350) not null," &
                              "bill929 varchar (350) not null,bill930 varchar (350) not null,bill931 varchar (350) not null," &
                              "bill932 varchar (350) not null ,bill933 varchar (350) not null ,bill934 varchar (350)," &
                              "bill935 varchar (350),bill936 varchar (350) not null ,bill937 varchar (350) not null," &
                              "bill938 varchar (350) not null ,bill939 varchar (350) not null ,bill940 varchar (350) not null ," &
                              "bill941 varchar (350),bill942 varchar (350) , bill943 varchar (350)," &
                              "bill944 varchar (350),bill945 varchar (350),bill946 varchar (350)," &
                              "bill947 varchar (350),bill948 varchar (350),bill949 varchar (350)," &
                              "bill950 varchar (350),bill951 varchar (350),bill952 varchar (350)," &
                              "bill953 varchar (350),bill954 varchar (350),bill955 varchar (350)," &
                              "bill956 varchar (350),bill957 varchar (350),bill958 varchar (350)," &
                              "bill959 varchar (350),bill960 varchar (350),bill961 varchar (350)," &
                              "bill962 varchar (350),bill963 varchar (350),bill964 varchar (350)," &
                              "bill965 varchar (350),bill966 varchar (350),bill967 varchar (350)," &
                              "bill968 varchar (350),bill969 varchar (350),bill970 varchar (350)," &
                              "bill971 varchar (350),bill972 varchar (350),bill973 varchar (350)," &
                              "bill974 varchar (350),bill975 varchar (350),bill976 varchar (350)," &
                              "bill977 varchar (350),bill978 varchar (350))"
            cmd1.CommandText = s
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' A CREATE TABLE failure is shown and swallowed, like in insert_table64. Callers
            ' continue as if the table exists.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1979")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Module
