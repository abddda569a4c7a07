' Database helpers for a Windows form that add, change and look up rows in SQL Server tables
' through ADO.NET. The insert methods send their values by position, either through AddSqlValues
' or through named parameters, and the two create-table methods build fixed schemas whose key is
' an identity column named serial. Each insert and create method opens a new connection and stores
' it in the shared oCmd field, while update_record4 and update_record6 reuse whatever connection
' oCmd already holds. namenum and sfraction1 report their results through the fields na, nu, des,
' level and level1 rather than return values, and Label51_Click fills ListBox5 from treetable1.
' Errors raised inside each Try are shown in a message box rather than rethrown.
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Metro
Partial Public Class Form104
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter, row, last-row index and query text used only by namenum; kk11 is the count of
    ''' matching rows minus one, so -1 means no match.
    ''' </summary>
    Dim data_adapter11 As SqlDataAdapter
    Dim data_row11 As DataRow
    Dim kk11 As Integer
    Dim strSQL11 As String
    ''' <summary>
    ''' Code built by sfraction1: the parent's fraction followed by g_number, "0" followed by
    ''' g_number for a root node, or "0" when the parent row is not found.
    ''' </summary>
    Dim des As String
    ''' <summary>
    ''' Results of namenum and sfraction1: na and nu are 1 when the name or number is already taken
    ''' and 0 otherwise, level holds the parent's flength, and level1 holds the new node's depth.
    ''' </summary>
    Dim nu, na, level1, level As Integer

    Private Shared Function AddSqlValues(ByVal command As SqlCommand, ByVal values() As String) As String
        Dim names(values.Length - 1) As String
        For i As Integer = 0 To values.Length - 1
            names(i) = "@p" & i
            command.Parameters.AddWithValue(names(i), If(values(i), ""))
        Next
        Return String.Join(",", names)
    End Function

    ''' <summary>
    ''' Inserts one row of 151 string values into table_name with no column list, so t1..t151 must
    ''' follow the table's column order and count; SQL Server leaves an identity column out of that
    ''' implicit list. table_name goes into the SQL text as is, because identifiers cannot be sent
    ''' as parameters, so it must be a valid table name.
    ''' </summary>
    Public Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String)

        ' A new connection is created on every call and kept in oCmd, where the update methods
        ' later pick it up.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String
        ' oCom1 shares oCmd's connection, so opening and closing oCmd.Connection controls this
        ' command.
        Dim oCom1 As New SqlCommand("", oCmd.Connection)
        strSQL = "insert into " & table_name & " values ( " & AddSqlValues(oCom1, New String() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151}) & ")"
        oCom1.CommandText = strSQL
        Try
            oCmd.Connection.Open()
            oCom1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1439")
        Finally
            ' Closing in Finally releases the connection whether the insert succeeds or fails.
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Creates table_name with an auto-numbered serial key and 74 further columns, all
    ''' varchar(1200) except a_out and a_in, which are decimal(18, 4). If the table already exists,
    ''' the server error is shown and nothing changes.
    ''' </summary>
    Public Sub insert_table(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCom1 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCom1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar(1200) not null,acount varchar(1200) not null,material varchar(1200) not null,amo1 varchar(1200),ppu1 varchar(1200),sum1 varchar(1200),amo2 varchar(1200),ppu2 varchar(1200),sum2 varchar(1200),amo3 varchar(1200),ppu3 varchar(1200),sum3 varchar(1200),amo4 varchar(1200),ppu4 varchar(1200),sum4 varchar(1200),amo5 varchar(1200),ppu5 varchar(1200),sum5 varchar(1200),amo6 varchar(1200),ppu6 varchar(1200),sum6 varchar(1200),kind varchar(1200),a_out decimal(18, 4),a_in decimal(18, 4),ppu varchar(1200) not null ,s_house varchar(1200) not null,discount varchar(1200) not null ,c_amount varchar(1200) not null,bdate varchar(1200) not null,payway varchar(1200) not null,bkind varchar(1200) not null,price varchar(1200) not null ,mmed varchar(1200) not null ,declaration varchar(1200),scubnum varchar(1200),fdiscount varchar(1200) not null ,diskind varchar(1200) not null,msum varchar(1200) not null ,profit varchar(1200) not null ,transport varchar(1200) not null ,place varchar(1200),amo varchar(1200) ,unite varchar(1200),bname varchar(1200),brank varchar(1200),perprof varchar(1200),gprof varchar(1200),lpay varchar(1200),lsel varchar(1200),aco_bal varchar(1200),opp_aco varchar(1200),carde varchar(1200),v_end varchar(1200),orderz varchar(1200),mat1 varchar(1200),mat2 varchar(1200),mat3 varchar(1200),mat4 varchar(1200),mat5 varchar(1200),mat6 varchar(1200),mat7 varchar(1200),mat8 varchar(1200),mat9 varchar(1200),mat10 varchar(1200),mat11 varchar(1200),mat12 varchar(1200),mat13 varchar(1200),mat14 varchar(1200),mat15 varchar(1200),mat16 varchar(1200),mat17 varchar(1200),mat18 varchar(1200),mat19 varchar(1200),mat20 varchar(1200))"
            oCom1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2438")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Inserts a two-column row: t1 is sent as its string form, and a t2 of Nothing becomes an
    ''' empty string. The connection is opened before the Try, so a failure to open reaches the
    ''' caller rather than the message box.
    ''' </summary>
    Public Sub insert_record6(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCom1 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try

            oCom1.CommandText = "insert into " & table_name & " values ( @t1,@t2)"
            oCom1.Parameters.AddWithValue("@t1", CStr(t1))
            oCom1.Parameters.AddWithValue("@t2", If(t2, ""))
            oCom1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2437")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Sets mchek to t1 on every row whose mcom equals t2. No connection is created here: oCmd must
    ''' already hold one from an earlier insert or create call, and that connection must be closed
    ''' when this runs, because Open is called on it again.
    ''' </summary>
    Public Sub update_record4(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String)

        Dim strSQL As String

        strSQL = "update " & table_name & " set  mchek = @t1 where mcom = @t2"
        Dim oCom1 As New SqlCommand(strSQL, oCmd.Connection)
        oCom1.Parameters.AddWithValue("@t1", CStr(t1))
        oCom1.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            oCmd.Connection.Open()
            oCom1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2436")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Checks treetable1 for a row with the same mname and then for one with the same mnumber,
    ''' warning with the mcom of the last match. A name match sets na to 1 and returns before the
    ''' number is checked, so nu keeps its earlier value; only when the name is free is na set to 0
    ''' and nu checked.
    ''' </summary>
    Public Sub namenum(ByVal anumber As String, ByVal aname As String)
        Try

            strSQL11 = "select * from treetable1 where mname = @aname "
            data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@aname", If(aname, ""))
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 >= 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ' The message is right-aligned for the Arabic text and names the item that already
                ' uses this name.
                MsgBox("الرجاء التأكد من الاسم لأنه مستخدم في المادة " & data_row11.Item("mcom"), vbInformation + vbMsgBoxRight, "تنبيه")
                na = 1
                Exit Sub
            Else
                na = 0

            End If

            ' Reached only when the name is free; the same check is repeated on the number column.
            strSQL11 = "select * from treetable1 where mnumber = @anumber"
            data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@anumber", If(anumber, ""))
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 >= 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                MsgBox("الرجاء التأكد من الرقم لأنه مستخدم في المادة " & data_row11.Item("mcom"), vbInformation + vbMsgBoxRight, "تنبيه")
                nu = 1
                Exit Sub
            Else
                nu = 0
            End If
        Catch ex As Exception
            ' On a query error, any flag not yet set in this call keeps its earlier value.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2272")
        End Try
    End Sub
    ''' <summary>
    ''' Creates table_name with an auto-numbered serial key and 33 varchar(350) columns, of which
    ''' acount, declaration, dedate and bkind are not null.
    ''' </summary>
    Public Sub insert_table1(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCom1 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCom1.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar (350),credit varchar (350),acount varchar (350) not null,declaration varchar (350) not null,dedate varchar (350) not null,bnumber varchar (350),bkind varchar (350) not null,bnote varchar (350),carde varchar (350), orderz varchar (350),amo varchar (350), amla  varchar (350), price  varchar (350),acunt1 varchar (350),acunt2 varchar (350),acunt3 varchar (350),acunt4 varchar (350),acunt5 varchar (350),acunt6 varchar (350),acunt7 varchar (350),acunt8 varchar (350),acunt9 varchar (350),acunt10 varchar (350),acunt11 varchar (350),acunt12 varchar (350),acunt13 varchar (350),acunt14 varchar (350),acunt15 varchar (350),acunt16 varchar (350),acunt17 varchar (350),acunt18 varchar (350),acunt19 varchar (350),acunt20 varchar (350))"
            oCom1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2427")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Sets cchek to t8 on every row whose acom equals t1, reusing the connection already held by
    ''' oCmd, under the same conditions as update_record4.
    ''' </summary>
    Public Sub update_record6(ByVal table_name As String, ByVal t8 As Integer, ByVal t1 As String)
        Dim strSQL As String


        strSQL = "update " & table_name & " set  cchek = @t8 where acom = @t1"
        Dim oCom1 As New SqlCommand(strSQL, oCmd.Connection)
        oCom1.Parameters.AddWithValue("@t8", CStr(t8))
        oCom1.Parameters.AddWithValue("@t1", If(t1, ""))

        Try
            oCmd.Connection.Open()
            oCom1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2426")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Inserts 54 values by position; the Integer parameters are converted to text and go where
    ''' their array position puts them. As a result, t22 fills the seventh column and t8 the ninth,
    ''' while t23 and t24 fill the 23rd and 24th.
    ''' </summary>
    Public Sub insert_record118(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCom1 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCom1.CommandText = "insert into " & table_name & " values ( " & AddSqlValues(oCom1, New String() {t1, t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54}) & ")"
            oCom1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2424")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Builds the code and depth of a new tree node from its parent. With no parent, because
    ''' father_name is empty or Nothing, des becomes "0" &amp; g_number and level1 is 1; for
    ''' example, g_number "4" gives "04". Otherwise, the last treetable row whose acom equals
    ''' father_name supplies fraction and flength, so fraction "0104", flength 2 and g_number "7"
    ''' give des "01047" and level1 3.
    ''' </summary>
    Public Sub sfraction1(ByVal father_name As String, ByVal g_number As String)
        Try
            Dim oDs As New DataSet
            Dim oDs4 As New DataSet
            Dim sSQL As String
            Dim fra As String

            ' Assigning 0 to the String des stores "0", which stays the result when no parent row
            ' is found; level1 then keeps its earlier value.
            des = 0

            If father_name = "" Then
                des = "0" & g_number
                level1 = 1
            Else

                sSQL = "select * from treetable where acom = @father_name"
                Dim data_adapter3 As New SqlDataAdapter(sSQL, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@father_name", father_name)
                oDs4 = New DataSet()
                data_adapter3.Fill(oDs4)
                Dim ddd01 As Integer = oDs4.Tables(0).Rows.Count - 1
                If ddd01 >= 0 Then
                    data_row3 = oDs4.Tables(0).Rows(ddd01)
                    fra = data_row3.Item("fraction")
                    level = data_row3.Item("flength")
                    level1 = level + 1
                    des = fra & g_number

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2423")
        End Try
    End Sub
    ''' <summary>
    ''' Lists the mcom of each treetable1 row whose mname differs from the trimmed TextBox9 text and
    ''' whose mchek is 0 or 3, sorted by mname, and hides the list when nothing matches.
    ''' </summary>
    Private Sub Label51_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Label51.Click
        Try

            ' Cleared first so that repeated clicks do not append the same items again.
            ListBox5.Items.Clear()
            Dim ac As String
            ac = TextBox9.Text.Trim()
            ' AND binds tighter than OR, so this reads as (mname <> @ac AND mchek = 0) OR (mname
            ' <> @ac AND mchek = 3); rows with a NULL mname fail both comparisons and are left
            ' out.
            strSQL1 = "select * from treetable1 where mname <>@ac AND mchek = 0 OR  mname <>@ac AND mchek = 3 order by mname asc"

            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@ac", ac)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox5.Visible = False
            ElseIf kk2 >= 0 Then
                Dim ss110 As Integer = kk2
                For i As Integer = 0 To ss110 Step 1
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox5.Items.Add(data_row2.Item("mcom"))
                Next
                ListBox5.Visible = True
                ' Brought to the front so the list draws over the controls it overlaps.
                ListBox5.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2798")
        End Try
    End Sub

End Class
